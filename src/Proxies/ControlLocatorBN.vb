''' <summary>
''' Returns the FourthTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBN
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.FourthTextBox
    End Function
End Class
