''' <summary>
''' Sets InstepGirthAdapt, read back by SettingsToggleReaderE for callers.
''' </summary>
Friend NotInheritable Class SettingsToggleWriterE
    Friend Shared Sub SetValue(o As DocumentSettings, value As Boolean)
        o.InstepGirthAdapt = value
    End Sub
End Class
