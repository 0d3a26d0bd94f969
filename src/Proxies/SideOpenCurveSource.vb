''' <summary>
''' Reads the Last's SideOpenCurve as a general Curve.
''' </summary>
Friend NotInheritable Class SideOpenCurveSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.SideOpenCurve
    End Function
End Class
