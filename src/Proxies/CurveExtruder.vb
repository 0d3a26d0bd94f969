''' <summary>
''' Extrudes a planar curve by height into an Extrusion, and caps the ends when cap is True.
''' </summary>
Friend NotInheritable Class CurveExtruder
    Friend Shared Function wtu(planarCurve As Rhino.Geometry.Curve, height As Double, cap As Boolean) As Rhino.Geometry.Extrusion
        Return Rhino.Geometry.Extrusion.Create(planarCurve, height, cap)
    End Function
End Class
