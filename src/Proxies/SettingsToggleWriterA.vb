''' <summary>
''' Sets HeelHeightAuto, read back by SettingsToggleReaderA for callers.
''' </summary>
Friend NotInheritable Class SettingsToggleWriterA
    Friend Shared Sub SetValue(o As DocumentSettings, value As Boolean)
        o.HeelHeightAuto = value
    End Sub
End Class
