''' <summary>
''' Returns the MainForm's _textBox2 text box.
''' </summary>
Friend NotInheritable Class SecondChartBinder
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox2
    End Function
End Class
