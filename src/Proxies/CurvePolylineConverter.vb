''' <summary>
''' Turns a curve into a polyline curve. The tolerance, the angle tolerance and both segment length
''' limits go straight to Curve.ToPolyline.
''' </summary>
Friend NotInheritable Class CurvePolylineConverter
    Friend Shared Function ToPolylineCurve(curve As Rhino.Geometry.Curve, tolerance As Double, angleTolerance As Double, minimumLength As Double, maximumLength As Double) As Rhino.Geometry.PolylineCurve
        Return curve.ToPolyline(tolerance, angleTolerance, minimumLength, maximumLength)
    End Function
End Class
