''' <summary>
''' Returns the document settings' PullCurvesToTargetLast flag, which MaterializeChannelWriter sets.
''' </summary>
Friend NotInheritable Class MaterializeChannelReader
    Friend Shared Function Read(s As DocumentSettings) As Boolean
        Return s.PullCurvesToTargetLast
    End Function
End Class
