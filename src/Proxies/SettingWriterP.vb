''' <summary>
''' Stores a Double into the document's ForceForPullingToLast setting.
''' </summary>
Friend NotInheritable Class SettingWriterP
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.ForceForPullingToLast = value
    End Sub
End Class
