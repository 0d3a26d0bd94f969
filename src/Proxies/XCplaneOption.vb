Friend NotInheritable Class XCplaneOption
    ''' <summary>
    ''' Returns the GrdCenter_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdCenter_cbox
    End Function
End Class
