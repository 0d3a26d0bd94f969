''' <summary>
''' Returns the GrdCircleDraw_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAI
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdCircleDraw_opt
    End Function
End Class
