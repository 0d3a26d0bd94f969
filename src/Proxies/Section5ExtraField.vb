''' <summary>
''' Pairs two accessors for MainForm TextBoxes; Section5ExtraField1 returns _textBox23.
''' </summary>
Friend NotInheritable Class Section5ExtraField1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox23
    End Function
End Class
''' <summary>
''' Returns _textBox24 through its own separate GetControl method.
''' </summary>
Friend NotInheritable Class Section5ExtraField2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox24
    End Function
End Class
