''' <summary>
''' Reads the integer SecondM2MCagePointsX from DocumentSettings; FourthHeightWriter sets it.
''' </summary>
Friend NotInheritable Class FourthHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondM2MCagePointsX
    End Function
End Class
