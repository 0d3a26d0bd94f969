''' <summary>
''' Returns the FirstRadioButton radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAX
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.FirstRadioButton
    End Function
End Class
