''' <summary>
''' Forwards all six arguments in the same order to MainForm.ApplyPodSettings, and because four
''' adjacent parameters are Strings, swapped file arguments still compile.
''' </summary>
Friend NotInheritable Class ReportWriter
    Friend Shared Sub Write(silent As Boolean, primaryFile As String, secondaryFile As String, bottomFile As String, insertFile As String, reusePrimary As Boolean)
        MainForm.ApplyPodSettings(silent, primaryFile, secondaryFile, bottomFile, insertFile, reusePrimary)
    End Sub
End Class
