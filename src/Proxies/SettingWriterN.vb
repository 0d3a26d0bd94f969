''' <summary>
''' Stores a Double into the document's ForceForPullingToFoot setting.
''' </summary>
Friend NotInheritable Class SettingWriterN
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.ForceForPullingToFoot = value
    End Sub
End Class
