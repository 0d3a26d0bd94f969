''' <summary>
''' Sets BallWidthAuto, read back by SettingsToggleReaderB for callers.
''' </summary>
Friend NotInheritable Class SettingsToggleWriterB
    Friend Shared Sub SetValue(o As DocumentSettings, value As Boolean)
        o.BallWidthAuto = value
    End Sub
End Class
