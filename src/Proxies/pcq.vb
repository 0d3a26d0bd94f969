''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYLateralPosteriorCPa as a Double.
''' </summary>
Friend NotInheritable Class pcq
    Friend Shared Function azax(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralPosteriorCPa
    End Function
End Class
