''' <summary>
''' Returns the EighthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBG
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.EighthCheckBox
    End Function
End Class
