''' <summary>
''' Writes SmoothingMode, the same setting SettingWriterB.SetValue writes.
''' </summary>
Friend NotInheritable Class SettingsModeWriter
    Friend Shared Sub SetMode(o As DocumentSettings, value As Boolean)
        o.SmoothingMode = value
    End Sub
End Class
