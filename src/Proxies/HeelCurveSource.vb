''' <summary>
''' Returns the Last's HeelSeatCurve, typed as a general Curve.
''' </summary>
Friend NotInheritable Class HeelCurveSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.HeelSeatCurve
    End Function
End Class
