''' <summary>
''' Reads the given Bottom's PosteriorLateralBorderCPp as a Double.
''' </summary>
Friend NotInheritable Class pch
    Friend Shared Function azaf(b As Bottom) As Double
        Return b.PosteriorLateralBorderCPp
    End Function
End Class
