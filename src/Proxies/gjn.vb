''' <summary>
''' Reads the Insert's DMlCSlCPOuter linear dimension, the value gjm writes.
''' </summary>
Friend NotInheritable Class gjn
    Friend Shared Function ahpc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSlCPOuter
    End Function
End Class
