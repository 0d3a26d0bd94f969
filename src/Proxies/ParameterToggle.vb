''' <summary>
''' Returns MainForm's _radioButton4, which is outside the _radioButton6 to _radioButton11 run that
''' ParameterChoice covers.
''' </summary>
Friend NotInheritable Class ParameterToggle
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton4
    End Function
End Class
