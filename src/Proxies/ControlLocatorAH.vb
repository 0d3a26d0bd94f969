''' <summary>
''' Returns the GrdRectangleDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAH
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdRectangleDraw_opt
    End Function
End Class
