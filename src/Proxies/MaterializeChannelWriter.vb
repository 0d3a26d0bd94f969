''' <summary>
''' Sets PullCurvesToTargetLast on the settings, and MaterializeChannelReader reads it back.
''' </summary>
Friend NotInheritable Class MaterializeChannelWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PullCurvesToTargetLast = value
    End Sub
End Class
