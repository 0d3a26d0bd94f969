''' <summary>
''' GetControl and GetParent both return MainForm's _textBox21, so a caller can use either one with
''' the same result.
''' </summary>
Friend NotInheritable Class ParentHandleProvider
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox21
    End Function
    Friend Shared Function GetParent(f As MainForm) As TextBox
        Return f._textBox21
    End Function
End Class
