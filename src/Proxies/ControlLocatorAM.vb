''' <summary>
''' Returns the InputTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAM
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.InputTextBox
    End Function
End Class
