''' <summary>
''' Stores a NurbsCurve into an Insert's SandalBottomEdgeLateralGroove2 property.
''' </summary>
Friend NotInheritable Class SecondOffsetCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomEdgeLateralGroove2 = value
    End Sub
End Class
