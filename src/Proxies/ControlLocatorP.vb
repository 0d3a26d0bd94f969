''' <summary>
''' Returns the GrdTracking_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorP
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTracking_cbox
    End Function
End Class
