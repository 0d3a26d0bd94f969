''' <summary>
''' Writes the integer SecondP2PCagePointsX, which ThirdWidthReader reads back.
''' </summary>
Friend NotInheritable Class ThirdWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsX = value
    End Sub
End Class
