''' <summary>
''' Reads the given Bottom's PosteriorMedialBorderCPp as a Double.
''' </summary>
Friend NotInheritable Class pcf
    Friend Shared Function azab(b As Bottom) As Double
        Return b.PosteriorMedialBorderCPp
    End Function
End Class
