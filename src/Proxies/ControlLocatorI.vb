''' <summary>
''' Returns the balanceInfo_txt text box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorI
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.balanceInfo_txt
    End Function
End Class
