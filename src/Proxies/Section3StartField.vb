''' <summary>
''' Gives callers the _textBox16 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section3StartField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox16
    End Function
End Class
