''' <summary>
''' Stores a Double into the document's OffsetForPullingToFoot setting.
''' </summary>
Friend NotInheritable Class SettingWriterO
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.OffsetForPullingToFoot = value
    End Sub
End Class
