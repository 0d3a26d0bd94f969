''' <summary>
''' Gives code outside MainForm direct access to the form's _textBox23 field.
''' </summary>
Friend NotInheritable Class PartLabelI
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox23
    End Function
End Class
