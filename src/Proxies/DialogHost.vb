''' <summary>
''' Show and ShowDialog both call Form.Show with the owner, so each returns at once without
''' blocking.
''' </summary>
Friend NotInheritable Class DialogHost
    Friend Shared Sub Show(ByVal dialog As Form, ByVal owner As IWin32Window)
        dialog.Show(owner)
    End Sub
    Friend Shared Sub ShowDialog(ByVal dialog As Form, ByVal owner As IWin32Window)
        dialog.Show(owner)
    End Sub
End Class
