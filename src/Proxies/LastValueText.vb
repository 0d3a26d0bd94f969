''' <summary>
''' Returns the openOption_txt text box of the given OptionsForm, unchanged.
''' </summary>
Friend NotInheritable Class LastValueText
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.openOption_txt
    End Function
End Class
