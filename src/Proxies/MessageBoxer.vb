''' <summary>
''' Shows a Windows Forms message box with the text, owned by the given window, and returns the
''' button pressed.
''' </summary>
Friend NotInheritable Class MessageBoxer
    Friend Shared Function Show(owner As IWin32Window, text As String) As DialogResult
        Return MessageBox.Show(owner, text)
    End Function
End Class

