''' <summary>
''' Gives callers the _textBox19 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section4InputField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox19
    End Function
End Class
