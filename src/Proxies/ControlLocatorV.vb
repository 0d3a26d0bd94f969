''' <summary>
''' Returns the GrdEndDraw_cbox check box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorV
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEndDraw_cbox
    End Function
End Class
