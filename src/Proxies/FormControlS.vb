''' <summary>
''' Returns _textBox6, the same control FootValueField1 returns.
''' </summary>
Friend NotInheritable Class FormControlS
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox6
    End Function
End Class
