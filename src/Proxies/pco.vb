''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYMedialPosteriorCPa as a Double.
''' </summary>
Friend NotInheritable Class pco
    Friend Shared Function azat(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialPosteriorCPa
    End Function
End Class
