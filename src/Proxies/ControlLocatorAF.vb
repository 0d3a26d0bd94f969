''' <summary>
''' Returns the GrdOrtho_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAF
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdOrtho_cbox
    End Function
End Class
