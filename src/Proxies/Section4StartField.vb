''' <summary>
''' Gives callers the _textBox18 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section4StartField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox18
    End Function
End Class
