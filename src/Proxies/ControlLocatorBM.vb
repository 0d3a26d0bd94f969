''' <summary>
''' Returns the ThirdTextBox text box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorBM
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.ThirdTextBox
    End Function
End Class
