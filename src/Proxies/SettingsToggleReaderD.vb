''' <summary>
''' Reads BallGirthAdapt, written by SettingsToggleWriterD and SettingsOptionSetter4.
''' </summary>
Friend NotInheritable Class SettingsToggleReaderD
    Friend Shared Function GetValue(o As DocumentSettings) As Boolean
        Return o.BallGirthAdapt
    End Function
End Class
