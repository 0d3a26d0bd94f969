Friend NotInheritable Class FileDialogOverwriteSetter
    Friend Shared Sub SetOverwritePrompt(ByVal dialog As SaveFileDialog, ByVal value As Boolean)
        dialog.OverwritePrompt = value
    End Sub
End Class
