''' <summary>
''' Stores a Curve into the DA2CSm2 property of an Insert.
''' </summary>
Friend NotInheritable Class SecondEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSm2 = value
    End Sub
End Class
