''' <summary>
''' Builds a PolylineCurve from a polyline using its ToPolylineCurve method.
''' </summary>
Friend NotInheritable Class PolylineCurveBuilder
    Friend Shared Function Invoke(polyline As Rhino.Geometry.Polyline) As Rhino.Geometry.PolylineCurve
        Return polyline.ToPolylineCurve()
    End Function
End Class
