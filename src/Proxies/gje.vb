''' <summary>
''' Returns the Insert's DMlCSmCPInner linear dimension, the counterpart of the setter in gjd.
''' </summary>
Friend NotInheritable Class gje
    Friend Shared Function ahok(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSmCPInner
    End Function
End Class
