''' <summary>
''' Returns the ThirdRadioButton radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAZ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.ThirdRadioButton
    End Function
End Class
