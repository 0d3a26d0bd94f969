''' <summary>
''' SetUpdating stores the given Boolean into the document's IsUpdating setting.
''' </summary>
Friend NotInheritable Class SettingsUpdateFlag
    Friend Shared Sub SetUpdating(s As DocumentSettings, value As Boolean)
        s.IsUpdating = value
    End Sub
End Class
