''' <summary>
''' Stores a Boolean into the document's BuildBespoke setting.
''' </summary>
Friend NotInheritable Class SettingWriterS
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.BuildBespoke = value
    End Sub
End Class
