''' <summary>
''' Both functions show Rhino's list-box dialog and return the picked item as a String. Note that
''' items comes first here but last in the ShowListBox call.
''' </summary>
Friend NotInheritable Class ChoicePrompt
    Friend Shared Function Invoke(items As String(), message As String, title As String) As String
        Return CStr(Rhino.UI.Dialogs.ShowListBox(title, message, items))
    End Function
    Friend Shared Function Choose(items As String(), message As String, title As String) As String
        Return CStr(Rhino.UI.Dialogs.ShowListBox(title, message, items))
    End Function
End Class
