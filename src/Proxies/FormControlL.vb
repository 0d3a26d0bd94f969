''' <summary>
''' Returns MainForm's _radioButton9 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlL
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton9
    End Function
End Class
