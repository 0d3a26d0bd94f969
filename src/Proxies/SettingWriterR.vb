''' <summary>
''' Sets PlantarScan, which SettingsFlagCheck.IsSet reads back for callers.
''' </summary>
Friend NotInheritable Class SettingWriterR
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.PlantarScan = value
    End Sub
End Class
