Friend NotInheritable Class ZCplaneOption
    ''' <summary>
    ''' Returns the GrdPoint_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPoint_cbox
    End Function
End Class
