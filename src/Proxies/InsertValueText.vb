''' <summary>
''' Returns the OptionsForm's InputTextBox control itself.
''' </summary>
Friend NotInheritable Class InsertValueText
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.InputTextBox
    End Function
End Class
