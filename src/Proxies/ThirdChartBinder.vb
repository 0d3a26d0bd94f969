''' <summary>
''' Returns the MainForm's _textBox4 field directly, for callers outside the form.
''' </summary>
Friend NotInheritable Class ThirdChartBinder
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox4
    End Function
End Class
