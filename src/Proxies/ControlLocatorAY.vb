''' <summary>
''' Returns the SecondRadioButton radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAY
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.SecondRadioButton
    End Function
End Class
