''' <summary>
''' Reads the ManualVampCSShape Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderJ
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualVampCSShape
    End Function
End Class
