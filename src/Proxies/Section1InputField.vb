''' <summary>
''' Gives callers the _textBox13 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section1InputField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox13
    End Function
End Class
