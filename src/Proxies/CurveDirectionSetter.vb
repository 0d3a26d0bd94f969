''' <summary>
''' Closes a curve with MakeClosed within tolerance and returns whether that succeeded; the three
''' functions are the same, and none changes curve direction.
''' </summary>
Friend NotInheritable Class CurveDirectionSetter
    Friend Shared Function MakeClosed(curve As Rhino.Geometry.Curve, tolerance As Double) As Boolean
        Return curve.MakeClosed(tolerance)
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve, tolerance As Double) As Boolean
        Return curve.MakeClosed(tolerance)
    End Function
    Friend Shared Function SetDirection(curve As Rhino.Geometry.Curve, tolerance As Double) As Boolean
        Return curve.MakeClosed(tolerance)
    End Function
End Class
