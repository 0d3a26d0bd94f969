''' <summary>
''' Six classes, ParameterChoice1 through ParameterChoice6, each return one MainForm radio button
''' from a shared GetControl, with the button number offset by five: ParameterChoiceN gives
''' _radioButton(N+5). So ParameterChoice1 gives _radioButton6 and ParameterChoice6 gives
''' _radioButton11. ParameterToggle returns _radioButton4, which lies outside this run.
''' </summary>
Friend NotInheritable Class ParameterChoice1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton6
    End Function
End Class
Friend NotInheritable Class ParameterChoice2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton7
    End Function
End Class
Friend NotInheritable Class ParameterChoice3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton8
    End Function
End Class
Friend NotInheritable Class ParameterChoice4
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton9
    End Function
End Class
Friend NotInheritable Class ParameterChoice5
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton10
    End Function
End Class
Friend NotInheritable Class ParameterChoice6
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton11
    End Function
End Class
