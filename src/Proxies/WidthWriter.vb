Friend NotInheritable Class WidthWriter
    ''' <summary>
    ''' Writes the given Integer into DocumentSettings.P2PCagePointsX, overwriting the earlier
    ''' count.
    ''' </summary>
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.P2PCagePointsX = value
    End Sub
End Class
