''' <summary>
''' Returns the SecondTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAN
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.SecondTextBox
    End Function
End Class
