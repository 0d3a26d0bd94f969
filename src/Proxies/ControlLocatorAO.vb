''' <summary>
''' Returns the GrdVerticalDraw_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAO
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdVerticalDraw_cbox
    End Function
End Class
