''' <summary>
''' Reads the ManualLastTopLength Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderI
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualLastTopLength
    End Function
End Class
