Friend NotInheritable Class FileDialogDefaultNameSetter
    Friend Shared Sub SetFileName(ByVal dialog As SaveFileDialog, ByVal name As String)
        dialog.FileName = name
    End Sub
End Class
