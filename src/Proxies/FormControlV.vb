''' <summary>
''' Returns _textBox9, the same control FootValueField4 returns.
''' </summary>
Friend NotInheritable Class FormControlV
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox9
    End Function
End Class
