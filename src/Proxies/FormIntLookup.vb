''' <summary>
''' Returns MainForm's _textBox28 so code outside the form can reach that text box.
''' </summary>
Friend NotInheritable Class FormIntLookup
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox28
    End Function
End Class
