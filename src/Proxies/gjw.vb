''' <summary>
''' Returns the Insert's DMmDepth linear dimension, matching the setter in gjv.
''' </summary>
Friend NotInheritable Class gjw
    Friend Shared Function ahpu(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmDepth
    End Function
End Class
