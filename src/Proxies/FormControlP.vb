''' <summary>
''' Returns MainForm's _radioButton2 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlP
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton2
    End Function
End Class
