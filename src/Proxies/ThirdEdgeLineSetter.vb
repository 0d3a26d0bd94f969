''' <summary>
''' Stores a curve into DA2CSm3 on an Insert.
''' </summary>
Friend NotInheritable Class ThirdEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSm3 = value
    End Sub
End Class
