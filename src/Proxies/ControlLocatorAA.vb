''' <summary>
''' Returns the GrdCenterDraw_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAA
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdCenterDraw_cbox
    End Function
End Class
