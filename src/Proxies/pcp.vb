''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYLateralPosteriorCPp as a Double.
''' </summary>
Friend NotInheritable Class pcp
    Friend Shared Function azav(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralPosteriorCPp
    End Function
End Class
