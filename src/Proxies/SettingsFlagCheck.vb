''' <summary>
''' IsSet returns PlantarScan, the flag that SettingWriterR.SetValue writes.
''' </summary>
Friend NotInheritable Class SettingsFlagCheck
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.PlantarScan
    End Function
End Class
