''' <summary>
''' Shows the dialog modally and returns the user's choice, such as OK or Cancel. A SaveFileDialog
''' argument binds to the second overload.
''' </summary>
Friend NotInheritable Class FileDialogResultReader
    Friend Shared Function Show(d As System.Windows.Forms.CommonDialog) As System.Windows.Forms.DialogResult
        Return d.ShowDialog()
    End Function
    Friend Shared Function Show(ByVal dialog As SaveFileDialog) As DialogResult
        Return dialog.ShowDialog()
    End Function
End Class
