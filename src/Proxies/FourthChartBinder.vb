''' <summary>
''' Gives code outside MainForm access to its _textBox5 text box.
''' </summary>
Friend NotInheritable Class FourthChartBinder
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox5
    End Function
End Class
