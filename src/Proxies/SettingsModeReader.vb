''' <summary>
''' IsManualMode returns the document's ManualMode flag, unchanged, to the caller.
''' </summary>
Friend NotInheritable Class SettingsModeReader
    Friend Shared Function IsManualMode(s As DocumentSettings) As Boolean
        Return s.ManualMode
    End Function
End Class
