''' <summary>
''' Returns MainForm's _radioButton5 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlH
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton5
    End Function
End Class
