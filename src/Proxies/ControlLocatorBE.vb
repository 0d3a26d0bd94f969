''' <summary>
''' Returns the SixthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBE
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.SixthCheckBox
    End Function
End Class
