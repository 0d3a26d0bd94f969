''' <summary>
''' Gives callers the _textBox17 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section3InputField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox17
    End Function
End Class
