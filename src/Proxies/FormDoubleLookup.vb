''' <summary>
''' Returns MainForm's _textBox30 control itself, not its text or a parsed number.
''' </summary>
Friend NotInheritable Class FormDoubleLookup
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox30
    End Function
End Class
