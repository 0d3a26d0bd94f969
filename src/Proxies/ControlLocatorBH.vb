''' <summary>
''' Returns the NinthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBH
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.NinthCheckBox
    End Function
End Class
