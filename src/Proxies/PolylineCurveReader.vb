''' <summary>
''' Extracts the vertices of a PolylineCurve as a Polyline.
''' </summary>
Friend NotInheritable Class PolylineCurveReader
    Friend Shared Function ToPolyline(curve As Rhino.Geometry.PolylineCurve) As Rhino.Geometry.Polyline
        Return curve.ToPolyline()
    End Function
End Class
