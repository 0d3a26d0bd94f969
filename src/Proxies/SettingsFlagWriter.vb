''' <summary>
''' Writes JoinLastWithBottom, read back by SettingFlagReader and SettingReaderAH.
''' </summary>
Friend NotInheritable Class SettingsFlagWriter
    Friend Shared Sub SetFlag(o As DocumentSettings, value As Boolean)
        o.JoinLastWithBottom = value
    End Sub
End Class
