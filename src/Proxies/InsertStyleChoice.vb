''' <summary>
''' Three proxies that return MainForm's _radioButton1, _radioButton2 and _radioButton3 fields.
''' RadioButton is a reference type, so each proxy hands back the form's own control, and any change
''' to its Checked state is made on the form itself.
''' </summary>
Friend NotInheritable Class InsertStyleChoice1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton1
    End Function
End Class
Friend NotInheritable Class InsertStyleChoice2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton2
    End Function
End Class
Friend NotInheritable Class InsertStyleChoice3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton3
    End Function
End Class
