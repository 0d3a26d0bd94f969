''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYMedialPosteriorCPp as a Double.
''' </summary>
Friend NotInheritable Class pcn
    Friend Shared Function azar(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialPosteriorCPp
    End Function
End Class
