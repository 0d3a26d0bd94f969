''' <summary>
''' Returns the SeventhCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBF
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.SeventhCheckBox
    End Function
End Class
