''' <summary>
''' Returns the GrdTangent_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorO
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTangent_cbox
    End Function
End Class
