''' <summary>
''' Five accessors hand out MainForm's _textBox6 through _textBox10 in order, FootValueField1
''' returning _textBox6 and FootValueField5 returning _textBox10. FormControlS through FormControlW
''' return the same five controls, so both sets reach identical text boxes.
''' </summary>
Friend NotInheritable Class FootValueField1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox6
    End Function
End Class
Friend NotInheritable Class FootValueField2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox7
    End Function
End Class
Friend NotInheritable Class FootValueField3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox8
    End Function
End Class
Friend NotInheritable Class FootValueField4
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox9
    End Function
End Class
Friend NotInheritable Class FootValueField5
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox10
    End Function
End Class
