''' <summary>
''' Gives callers the _textBox14 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section2StartField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox14
    End Function
End Class
