''' <summary>
''' Returns MainForm's _radioButton10 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlM
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton10
    End Function
End Class
