''' <summary>
''' Reads the PlatformScalp Boolean flag from the given Bottom object.
''' </summary>
Friend NotInheritable Class SettingReaderAF
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.PlatformScalp
    End Function
End Class
