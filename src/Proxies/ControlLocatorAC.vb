''' <summary>
''' Returns the GrdAuto_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAC
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdAuto_opt
    End Function
End Class
