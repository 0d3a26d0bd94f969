''' <summary>
''' Sets LengthAdapt, read back by SettingsToggleReaderC for callers.
''' </summary>
Friend NotInheritable Class SettingsToggleWriterC
    Friend Shared Sub SetValue(o As DocumentSettings, value As Boolean)
        o.LengthAdapt = value
    End Sub
End Class
