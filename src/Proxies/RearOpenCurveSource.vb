''' <summary>
''' Returns the RearOpenCurve of the Last, typed as a general Curve rather than a NurbsCurve.
''' </summary>
Friend NotInheritable Class RearOpenCurveSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.RearOpenCurve
    End Function
End Class
