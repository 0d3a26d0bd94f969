''' <summary>
''' Reads the integer SecondP2PCagePointsY, which ThirdHeightWriter sets.
''' </summary>
Friend NotInheritable Class ThirdHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondP2PCagePointsY
    End Function
End Class
