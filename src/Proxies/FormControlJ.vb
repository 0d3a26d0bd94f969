''' <summary>
''' Returns MainForm's _radioButton7 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlJ
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton7
    End Function
End Class
