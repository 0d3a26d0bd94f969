''' <summary>
''' Stores an integer into P2PCagePointsY, the setting HeightReader.Read(DocumentSettings) returns.
''' </summary>
Friend NotInheritable Class HeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.P2PCagePointsY = value
    End Sub
End Class
