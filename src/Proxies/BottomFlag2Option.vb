Friend NotInheritable Class BottomFlag2Option
    ''' <summary>
    ''' Returns the form's GrdPerpen_cbox control itself, so callers can read or change its Checked
    ''' state.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPerpen_cbox
    End Function
End Class
