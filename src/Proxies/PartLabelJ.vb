''' <summary>
''' Gives code outside MainForm direct access to the form's _textBox24 field.
''' </summary>
Friend NotInheritable Class PartLabelJ
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox24
    End Function
End Class
