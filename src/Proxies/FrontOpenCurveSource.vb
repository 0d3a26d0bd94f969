''' <summary>
''' Returns the Last's FrontOpenCurve to callers outside Last.
''' </summary>
Friend NotInheritable Class FrontOpenCurveSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.FrontOpenCurve
    End Function
End Class
