Friend NotInheritable Class YScplaneOption
    ''' <summary>
    ''' Returns the GrdEnable_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEnable_cbox
    End Function
End Class
