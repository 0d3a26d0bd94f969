''' <summary>
''' Returns the openOption_txt text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAK
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.openOption_txt
    End Function
End Class
