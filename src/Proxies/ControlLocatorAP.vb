''' <summary>
''' Returns the GrdTrackerDraw_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAP
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTrackerDraw_cbox
    End Function
End Class
