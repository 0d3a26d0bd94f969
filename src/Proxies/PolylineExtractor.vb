''' <summary>
''' Tries to read a curve as a polyline; True means polyline was filled, and False means the curve
''' is not a polyline.
''' </summary>
Friend NotInheritable Class PolylineExtractor
    Friend Shared Function TryGetPolyline(curve As Rhino.Geometry.Curve, ByRef polyline As Rhino.Geometry.Polyline) As Boolean
        Return curve.TryGetPolyline(polyline)
    End Function
End Class
