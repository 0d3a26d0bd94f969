''' <summary>
''' Wraps a polyline in a new PolylineCurve and returns it as the base Curve type.
''' </summary>
Friend NotInheritable Class PolylineCurveConverter
    Friend Shared Function ToCurve(polyline As Rhino.Geometry.Polyline) As Rhino.Geometry.Curve
        Return New Rhino.Geometry.PolylineCurve(polyline)
    End Function
End Class
