''' <summary>
''' Returns the _textBox11 control of a MainForm, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class BaseValueField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox11
    End Function
End Class
