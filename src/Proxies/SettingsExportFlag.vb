''' <summary>
''' IsEnabled returns the document's ExportEnabled flag, unchanged, to the caller.
''' </summary>
Friend NotInheritable Class SettingsExportFlag
    Friend Shared Function IsEnabled(s As DocumentSettings) As Boolean
        Return s.ExportEnabled
    End Function
End Class
