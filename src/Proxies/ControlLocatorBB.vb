''' <summary>
''' Returns the ThirdCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBB
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.ThirdCheckBox
    End Function
End Class
