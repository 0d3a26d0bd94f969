''' <summary>
''' Returns the TextBox2 text box held by the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorH
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.TextBox2
    End Function
End Class
