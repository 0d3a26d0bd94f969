Friend NotInheritable Class FileDialogFilterSetter
    Friend Shared Sub SetFilter(d As System.Windows.Forms.FileDialog, index As Integer)
        d.FilterIndex = index
    End Sub
End Class
