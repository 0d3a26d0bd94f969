''' <summary>
''' Returns the GrdEnd_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorR
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEnd_cbox
    End Function
End Class
