''' <summary>
''' Returns MainForm's _textBox27 control itself, not its text.
''' </summary>
Friend NotInheritable Class FormAreaLookup
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox27
    End Function
End Class
