''' <summary>
''' Returns the GrdLineDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAG
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdLineDraw_opt
    End Function
End Class
