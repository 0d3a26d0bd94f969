''' <summary>
''' Returns the SecondCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBA
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.SecondCheckBox
    End Function
End Class
