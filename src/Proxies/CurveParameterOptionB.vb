Friend NotInheritable Class CurveParameterOptionB
    ''' <summary>
    ''' Hands back the SecondRadioButton control of the options form.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.SecondRadioButton
    End Function
End Class
