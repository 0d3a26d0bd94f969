''' <summary>
''' Returns the GrdAreaDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBR
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdAreaDraw_opt
    End Function
End Class
