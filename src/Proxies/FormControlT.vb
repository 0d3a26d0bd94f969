''' <summary>
''' Returns _textBox7, the same control FootValueField2 returns.
''' </summary>
Friend NotInheritable Class FormControlT
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox7
    End Function
End Class
