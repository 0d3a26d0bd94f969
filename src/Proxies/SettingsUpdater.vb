''' <summary>
''' Update stores the given Boolean into the document's CurrentlyEditing setting.
''' </summary>
Friend NotInheritable Class SettingsUpdater
    Friend Shared Sub Update(o As DocumentSettings, value As Boolean)
        o.CurrentlyEditing = value
    End Sub
End Class
