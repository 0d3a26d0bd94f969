''' <summary>
''' Returns the GrdNear_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorM
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdNear_cbox
    End Function
End Class
