''' <summary>
''' Reads the integer SecondP2PCagePointsZ from DocumentSettings; FourthWidthWriter sets it.
''' </summary>
Friend NotInheritable Class FourthWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondP2PCagePointsZ
    End Function
End Class
