''' <summary>
''' Returns the Insert's DMlCSlCPInner linear dimension, matching the setter in gjk.
''' </summary>
Friend NotInheritable Class gjl
    Friend Shared Function ahoy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSlCPInner
    End Function
End Class
