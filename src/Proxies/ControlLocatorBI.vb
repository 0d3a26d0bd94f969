''' <summary>
''' Returns the TenthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBI
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.TenthCheckBox
    End Function
End Class
