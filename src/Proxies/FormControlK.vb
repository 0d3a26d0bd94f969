''' <summary>
''' Returns MainForm's _radioButton8 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlK
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton8
    End Function
End Class
