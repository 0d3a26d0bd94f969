Friend NotInheritable Class PolylineCurveConverter
    Friend Shared Function ToCurve(polyline As Rhino.Geometry.Polyline) As Rhino.Geometry.Curve
        Return polyline.ToNurbsCurve()
    End Function
End Class
