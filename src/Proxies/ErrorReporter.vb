''' <summary>
''' Report, SetMessage and aakq each pass the text unchanged to the settings' ReportError, so all
''' three behave the same way.
''' </summary>
Friend NotInheritable Class ErrorReporter
    Friend Shared Sub Report(s As DocumentSettings, text As String)
        s.ReportError(text)
    End Sub
    Friend Shared Sub SetMessage(s As DocumentSettings, text As String)
        s.ReportError(text)
    End Sub
    Friend Shared Sub aakq(s As DocumentSettings, text As String)
        s.ReportError(text)
    End Sub
End Class

