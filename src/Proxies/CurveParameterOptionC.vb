Friend NotInheritable Class CurveParameterOptionC
    ''' <summary>
    ''' Hands back the ThirdRadioButton control of the options form.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.ThirdRadioButton
    End Function
End Class
