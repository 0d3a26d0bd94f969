''' <summary>
''' Gives callers the _textBox20 TextBox control of a MainForm.
''' </summary>
Friend NotInheritable Class Section4ExtraField
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox20
    End Function
End Class
