Friend NotInheritable Class FileDialogTitleSetter
    Friend Shared Sub SetTitle(ByVal dialog As SaveFileDialog, ByVal title As String)
        dialog.Title = title
    End Sub
End Class
