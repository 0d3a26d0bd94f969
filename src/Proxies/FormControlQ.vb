''' <summary>
''' Returns MainForm's _radioButton3 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlQ
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton3
    End Function
End Class
