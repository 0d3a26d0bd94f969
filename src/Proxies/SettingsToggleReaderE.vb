''' <summary>
''' Reads InstepGirthAdapt, written by SettingsToggleWriterE and SettingsOptionSetter5.
''' </summary>
Friend NotInheritable Class SettingsToggleReaderE
    Friend Shared Function GetValue(o As DocumentSettings) As Boolean
        Return o.InstepGirthAdapt
    End Function
End Class
