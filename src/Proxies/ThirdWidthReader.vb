''' <summary>
''' Reads the integer SecondP2PCagePointsX, which ThirdWidthWriter sets.
''' </summary>
Friend NotInheritable Class ThirdWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondP2PCagePointsX
    End Function
End Class
