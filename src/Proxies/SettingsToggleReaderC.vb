''' <summary>
''' Reads LengthAdapt, written by SettingsToggleWriterC and SettingsOptionSetter3.
''' </summary>
Friend NotInheritable Class SettingsToggleReaderC
    Friend Shared Function GetValue(o As DocumentSettings) As Boolean
        Return o.LengthAdapt
    End Function
End Class
