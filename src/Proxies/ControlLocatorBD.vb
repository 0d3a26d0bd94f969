''' <summary>
''' Returns the FifthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBD
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.FifthCheckBox
    End Function
End Class
