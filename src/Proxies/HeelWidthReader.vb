Friend NotInheritable Class HeelWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsZ
    End Function
End Class
