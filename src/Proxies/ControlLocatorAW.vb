''' <summary>
''' Returns the FirstCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAW
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.FirstCheckBox
    End Function
End Class
