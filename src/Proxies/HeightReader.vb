Friend NotInheritable Class HeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsY
    End Function
End Class
