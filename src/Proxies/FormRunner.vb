''' <summary>
''' Shows the dialog modelessly with owner as its owner window, so Run returns without waiting for
''' the dialog to close.
''' </summary>
Friend NotInheritable Class FormRunner
    Friend Shared Sub Run(ByVal dialog As Form, ByVal owner As IWin32Window)
        dialog.Show(owner)
    End Sub
End Class
