''' <summary>
''' Reads the TrimComponentBodyByInsertSurface Boolean flag from the given Bottom.
''' </summary>
Friend NotInheritable Class SettingReaderN
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.TrimComponentBodyByInsertSurface
    End Function
End Class
