''' <summary>
''' Brackets let the keyword Me name this class; it sets PullCurvesToTargetLast.
''' </summary>
Friend NotInheritable Class [me]
    Friend Shared Sub tvh(s As DocumentSettings, value As Boolean)
        s.PullCurvesToTargetLast = value
    End Sub
End Class
