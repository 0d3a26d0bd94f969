''' <summary>
''' Sets whether the save dialog asks before it overwrites an existing file.
''' </summary>
Friend NotInheritable Class FileDialogOverwriteSetter
    Friend Shared Sub SetOverwritePrompt(d As System.Windows.Forms.SaveFileDialog, value As Boolean)
        d.OverwritePrompt = value
    End Sub
End Class
