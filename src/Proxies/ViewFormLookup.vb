''' <summary>
''' Returns MainForm's _textBox29 field, the TextBox that the form holds.
''' </summary>
Friend NotInheritable Class ViewFormLookup
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox29
    End Function
End Class
