''' <summary>
''' GetCurve returns the Last's CLb curve, with no check for Nothing.
''' </summary>
Friend NotInheritable Class FirstCurveReader
    Friend Shared Function GetCurve(last As Last) As Rhino.Geometry.Curve
        Return last.CLb
    End Function
End Class
