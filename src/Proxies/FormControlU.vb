''' <summary>
''' Returns _textBox8, the same control FootValueField3 returns.
''' </summary>
Friend NotInheritable Class FormControlU
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox8
    End Function
End Class
