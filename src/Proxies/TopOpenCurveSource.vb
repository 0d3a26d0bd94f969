''' <summary>
''' Returns the last's TopOpenCurve, typed as a general Rhino curve.
''' </summary>
Friend NotInheritable Class TopOpenCurveSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.TopOpenCurve
    End Function
End Class
