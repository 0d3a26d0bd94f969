Friend NotInheritable Class CurveParameterOptionA
    ''' <summary>
    ''' Hands back the FirstRadioButton control of the options form.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.FirstRadioButton
    End Function
End Class
