''' <summary>
''' Stores a Double into the document's SourceUpperThickness setting.
''' </summary>
Friend NotInheritable Class SettingWriterJ
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.SourceUpperThickness = value
    End Sub
End Class
