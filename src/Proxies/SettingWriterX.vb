''' <summary>
''' Stores a Boolean into the document's GroundPlaneIsAlreadyOnXYPlane setting.
''' </summary>
Friend NotInheritable Class SettingWriterX
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.GroundPlaneIsAlreadyOnXYPlane = value
    End Sub
End Class
