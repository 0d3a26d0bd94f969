''' <summary>
''' Passes options and prompt to BrepOperations.PickBoolOption, returning its answer.
''' </summary>
Friend NotInheritable Class StatusPrompt
    Friend Shared Function Ask(options As Boolean(), prompt As String) As Boolean
        Return BrepOperations.PickBoolOption(options, prompt)
    End Function
End Class
