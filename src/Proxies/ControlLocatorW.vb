''' <summary>
''' Returns the GrdPointDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorW
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPointDraw_cbox
    End Function
End Class
