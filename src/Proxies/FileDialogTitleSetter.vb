''' <summary>
''' Both overloads set the dialog's title bar text; they differ only in the dialog type they accept.
''' </summary>
Friend NotInheritable Class FileDialogTitleSetter
    Friend Shared Sub SetTitle(d As System.Windows.Forms.FileDialog, title As String)
        d.Title = title
    End Sub
    Friend Shared Sub SetTitle(ByVal dialog As SaveFileDialog, ByVal title As String)
        dialog.Title = title
    End Sub
End Class
