''' <summary>
''' Returns the form's _textBox3 control itself, not a copy of its text.
''' </summary>
Friend NotInheritable Class ShapeOffsetBinder
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox3
    End Function
End Class
