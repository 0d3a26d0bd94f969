''' <summary>
''' Stores the value in the settings' PullToFoot flag, which OffsetSetting reads back.
''' </summary>
Friend NotInheritable Class OffsetSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.PullToFoot = value
    End Sub
End Class
