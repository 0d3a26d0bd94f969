''' <summary>
''' Returns the form's _textBox22 control as a TextBox for callers outside the form.
''' </summary>
Friend NotInheritable Class Section5InputField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox22
    End Function
End Class
