Friend NotInheritable Class FormRunner
    Friend Shared Sub twv(form As Form, owner As IWin32Window)
        form.Show(owner)
    End Sub
    Friend Shared Sub Run(ByVal dialog As Form, ByVal owner As IWin32Window)
        dialog.Show(owner)
    End Sub
End Class
