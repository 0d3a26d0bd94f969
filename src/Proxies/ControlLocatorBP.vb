''' <summary>
''' Returns the SixthTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBP
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.SixthTextBox
    End Function
End Class
