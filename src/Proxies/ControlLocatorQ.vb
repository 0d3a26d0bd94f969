''' <summary>
''' Returns the GrdEnable_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorQ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEnable_cbox
    End Function
End Class
