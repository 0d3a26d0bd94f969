''' <summary>
''' Returns the Insert's DMmCSlCPOuter linear dimension, matching the setter in gkm.
''' </summary>
Friend NotInheritable Class gkn
    Friend Shared Function ahrc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlCPOuter
    End Function
End Class
