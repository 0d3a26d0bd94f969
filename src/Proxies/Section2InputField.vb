''' <summary>
''' Gives callers the _textBox15 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section2InputField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox15
    End Function
End Class
