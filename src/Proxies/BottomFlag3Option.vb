Friend NotInheritable Class BottomFlag3Option
    ''' <summary>
    ''' Returns the form's centerLine_cbox control itself, so callers can read or change its Checked
    ''' state.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.centerLine_cbox
    End Function
End Class
