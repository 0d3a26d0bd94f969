''' <summary>
''' Stores a Double into the document's OffsetForPullingToLast setting.
''' </summary>
Friend NotInheritable Class SettingWriterQ
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.OffsetForPullingToLast = value
    End Sub
End Class
