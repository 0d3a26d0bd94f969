Friend NotInheritable Class BottomFlag4Option
    ''' <summary>
    ''' Returns the form's moldPathLine_cbox control itself, so callers can read or change its
    ''' Checked state.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.moldPathLine_cbox
    End Function
End Class
