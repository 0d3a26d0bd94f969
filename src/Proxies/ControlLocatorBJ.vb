''' <summary>
''' Returns the EleventhCheckBox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBJ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.EleventhCheckBox
    End Function
End Class
