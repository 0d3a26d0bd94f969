''' <summary>
''' Apply stores the given Boolean into the document's AnimateViewChange setting.
''' </summary>
Friend NotInheritable Class SettingsApplier
    Friend Shared Sub Apply(o As DocumentSettings, value As Boolean)
        o.AnimateViewChange = value
    End Sub
End Class
