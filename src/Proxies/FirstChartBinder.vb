''' <summary>
''' GetControl returns the main form's _textBox1 text box to callers.
''' </summary>
Friend NotInheritable Class FirstChartBinder
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox1
    End Function
End Class
