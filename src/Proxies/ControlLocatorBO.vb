''' <summary>
''' Returns the FifthTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBO
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.FifthTextBox
    End Function
End Class
