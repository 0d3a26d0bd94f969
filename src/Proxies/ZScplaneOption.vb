Friend NotInheritable Class ZScplaneOption
    ''' <summary>
    ''' Returns the GrdEnd_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEnd_cbox
    End Function
End Class
