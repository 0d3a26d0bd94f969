''' <summary>
''' Reads the ManualArchGirth Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderM
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualArchGirth
    End Function
End Class
