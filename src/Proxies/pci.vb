''' <summary>
''' Reads the given Bottom's PosteriorLateralBorderCPa as a Double.
''' </summary>
Friend NotInheritable Class pci
    Friend Shared Function azah(b As Bottom) As Double
        Return b.PosteriorLateralBorderCPa
    End Function
End Class
