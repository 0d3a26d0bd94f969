''' <summary>
''' Returns the GrdPara_opt radio button of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAD
    Friend Shared Function GetControl(ByVal f As OptionsForm) As RadioButton
        Return f.GrdPara_opt
    End Function
End Class
