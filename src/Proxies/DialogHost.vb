Friend NotInheritable Class DialogHost
    Friend Shared Function Show(ByVal dialog As Form, ByVal owner As IWin32Window) As DialogResult
        Return dialog.ShowDialog(owner)
    End Function
    Friend Shared Function ShowDialog(ByVal dialog As Form, ByVal owner As IWin32Window) As DialogResult
        Return dialog.ShowDialog(owner)
    End Function
End Class
