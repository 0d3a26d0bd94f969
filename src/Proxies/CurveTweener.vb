''' <summary>
''' wsu returns numCurves in-between curves from curve0 to curve1, and the result includes neither
''' input.
''' </summary>
Friend NotInheritable Class CurveTweener
    Friend Shared Function wsu(curve0 As Rhino.Geometry.Curve, curve1 As Rhino.Geometry.Curve, numCurves As Integer) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.CreateTweenCurves(curve0, curve1, numCurves)
    End Function
End Class
