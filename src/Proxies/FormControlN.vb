''' <summary>
''' Returns _radioButton11, the last of the G to N run.
''' </summary>
Friend NotInheritable Class FormControlN
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton11
    End Function
End Class
