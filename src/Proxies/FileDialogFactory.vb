''' <summary>
''' Creates a new SaveFileDialog with default settings, for callers to configure.
''' </summary>
Friend NotInheritable Class FileDialogFactory
    Friend Shared Function Create() As System.Windows.Forms.SaveFileDialog
        Return New System.Windows.Forms.SaveFileDialog()
    End Function
End Class
