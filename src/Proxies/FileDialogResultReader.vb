Friend NotInheritable Class FileDialogResultReader
    Friend Shared Function Show(ByVal dialog As SaveFileDialog) As DialogResult
        Return dialog.ShowDialog()
    End Function
End Class
