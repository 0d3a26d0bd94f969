''' <summary>
''' Sets the file name that the save dialog suggests when it opens.
''' </summary>
Friend NotInheritable Class FileDialogDefaultNameSetter
    Friend Shared Sub SetFileName(d As System.Windows.Forms.SaveFileDialog, name As String)
        d.FileName = name
    End Sub
End Class
