''' <summary>
''' Reads JoinLastWithBottom, the same flag that SettingFlagReader.IsEnabled returns.
''' </summary>
Friend NotInheritable Class SettingReaderAH
    Friend Shared Function Read(ByVal s As DocumentSettings) As Boolean
        Return s.JoinLastWithBottom
    End Function
End Class
