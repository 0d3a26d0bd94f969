''' <summary>
''' Reads HeelHeightAuto, written by SettingsToggleWriterA and SettingsOptionSetter1.
''' </summary>
Friend NotInheritable Class SettingsToggleReaderA
    Friend Shared Function GetValue(o As DocumentSettings) As Boolean
        Return o.HeelHeightAuto
    End Function
End Class
