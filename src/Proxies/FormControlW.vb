''' <summary>
''' Returns _textBox10, the same control FootValueField5 returns.
''' </summary>
Friend NotInheritable Class FormControlW
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox10
    End Function
End Class
