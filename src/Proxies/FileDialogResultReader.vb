Friend NotInheritable Class FileDialogResultReader
    Friend Shared Function Show(d As System.Windows.Forms.CommonDialog) As System.Windows.Forms.DialogResult
        Return d.ShowDialog()
    End Function
End Class
