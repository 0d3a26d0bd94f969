''' <summary>
''' Returns the GrdMidpointDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorY
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdMidpointDraw_cbox
    End Function
End Class
