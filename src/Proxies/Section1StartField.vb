''' <summary>
''' Gives callers the _textBox12 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section1StartField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox12
    End Function
End Class
