''' <summary>
''' Returns the OptionsForm's SecondTextBox control from its property.
''' </summary>
Friend NotInheritable Class PatternScaleText
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.SecondTextBox
    End Function
End Class
