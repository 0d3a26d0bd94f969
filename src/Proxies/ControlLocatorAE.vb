''' <summary>
''' Returns the GrdAngle_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAE
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdAngle_opt
    End Function
End Class
