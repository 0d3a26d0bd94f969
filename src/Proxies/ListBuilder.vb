''' <summary>
''' ChooseOption passes the options and prompt to BrepOperations.PickStringOption and returns the
''' string it gives back.
''' </summary>
Friend NotInheritable Class ListBuilder
    Friend Shared Function ChooseOption(ByVal options As String(), ByVal prompt As String) As String
        Return BrepOperations.PickStringOption(options, prompt)
    End Function
End Class
