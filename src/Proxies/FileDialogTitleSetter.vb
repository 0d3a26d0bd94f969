Friend NotInheritable Class FileDialogTitleSetter
    Friend Shared Sub SetTitle(d As System.Windows.Forms.FileDialog, title As String)
        d.Title = title
    End Sub
End Class
