''' <summary>
''' Reads BallWidthAuto, written by SettingsToggleWriterB and SettingsOptionSetter2.
''' </summary>
Friend NotInheritable Class SettingsToggleReaderB
    Friend Shared Function GetValue(o As DocumentSettings) As Boolean
        Return o.BallWidthAuto
    End Function
End Class
