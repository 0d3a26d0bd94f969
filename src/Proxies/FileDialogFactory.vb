Friend NotInheritable Class FileDialogFactory
    Friend Shared Function Create() As SaveFileDialog
        Return New SaveFileDialog()
    End Function
End Class
