Friend NotInheritable Class OptionWriter
    Friend Shared Sub Write(settings As Rhino.PersistentSettings, key As String, value As Boolean)
        settings.SetBool(key, value)
    End Sub
End Class
