''' <summary>
''' Returns the FourthCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBC
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.FourthCheckBox
    End Function
End Class
