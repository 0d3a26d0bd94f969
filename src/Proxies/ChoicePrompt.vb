Friend NotInheritable Class ChoicePrompt
    Friend Shared Function Invoke(choices As String(), prompt As String, defaultChoice As String) As String
        Return CStr(Rhino.UI.Dialogs.ShowListBox(prompt, prompt, choices, defaultChoice))
    End Function
End Class
