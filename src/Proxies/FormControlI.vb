''' <summary>
''' Returns MainForm's _radioButton6 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlI
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton6
    End Function
End Class
