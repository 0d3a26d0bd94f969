''' <summary>
''' Returns the GrdNearDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorX
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdNearDraw_cbox
    End Function
End Class
