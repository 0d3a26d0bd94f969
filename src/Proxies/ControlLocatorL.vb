''' <summary>
''' Returns the GrdCenter_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorL
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdCenter_cbox
    End Function
End Class
