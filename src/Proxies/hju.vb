''' <summary>
''' Reads the Last's LateralSurfacingCurveMaxPercentOfBallGirthToMove as a Double, unchanged.
''' </summary>
Friend NotInheritable Class hju
    Friend Shared Function ajpq(o As Last) As Double
        Return o.LateralSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
End Class
