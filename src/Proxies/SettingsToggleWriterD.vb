''' <summary>
''' Sets BallGirthAdapt, read back by SettingsToggleReaderD for callers.
''' </summary>
Friend NotInheritable Class SettingsToggleWriterD
    Friend Shared Sub SetValue(o As DocumentSettings, value As Boolean)
        o.BallGirthAdapt = value
    End Sub
End Class
