''' <summary>
''' Returns the settings' PullToFoot flag; OffsetSettingWriter assigns the same flag.
''' </summary>
Friend NotInheritable Class OffsetSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.PullToFoot
    End Function
End Class
