Friend NotInheritable Class BottomFlag5Option
    ''' <summary>
    ''' Returns the form's FifthCheckBox control itself, so callers can read or change its Checked
    ''' state.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.FifthCheckBox
    End Function
End Class
