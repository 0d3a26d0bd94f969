''' <summary>
''' Shows a Rhino message dialog with the title and returns true only when the result is OK.
''' </summary>
Friend NotInheritable Class MessageWriter
    Friend Shared Function Show(message As String, title As String) As Boolean
        Return Rhino.UI.Dialogs.ShowMessage(message, title) = DialogResult.OK
    End Function
End Class
