''' <summary>
''' Stores an integer into the M2MCagePointsX setting of the given DocumentSettings.
''' </summary>
Friend NotInheritable Class HeelHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.M2MCagePointsX = value
    End Sub
End Class
