''' <summary>
''' Reads the given Bottom's PosteriorMedialBorderCPa as a Double.
''' </summary>
Friend NotInheritable Class pcg
    Friend Shared Function azad(b As Bottom) As Double
        Return b.PosteriorMedialBorderCPa
    End Function
End Class
