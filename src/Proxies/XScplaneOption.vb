Friend NotInheritable Class XScplaneOption
    ''' <summary>
    ''' Returns the GrdVertex_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdVertex_cbox
    End Function
End Class
