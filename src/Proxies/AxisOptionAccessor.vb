''' <summary>
''' Returns the _textBox25 control of a MainForm, so callers can read or write its text.
''' </summary>
Friend NotInheritable Class AxisOptionAccessor
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox25
    End Function
End Class
