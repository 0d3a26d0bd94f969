''' <summary>
''' Stores a Boolean into the document's Landmarking3D setting.
''' </summary>
Friend NotInheritable Class SettingWriterY
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.Landmarking3D = value
    End Sub
End Class
