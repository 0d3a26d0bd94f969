Friend NotInheritable Class XYCplaneOption
    ''' <summary>
    ''' Returns the GrdNear_cbox check box from the given OptionsForm for callers to inspect.
    ''' </summary>
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdNear_cbox
    End Function
End Class
