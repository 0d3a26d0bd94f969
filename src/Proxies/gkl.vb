''' <summary>
''' Returns the Insert's DMmCSlCPInner linear dimension, the counterpart of gkk's setter.
''' </summary>
Friend NotInheritable Class gkl
    Friend Shared Function ahqy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlCPInner
    End Function
End Class
