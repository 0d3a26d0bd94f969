''' <summary>
''' Reads the string stored under key in the given PersistentSettings, with no default value
''' supplied by this call.
''' </summary>
Friend NotInheritable Class ResourceReader
    Friend Shared Function Read(settings As Rhino.PersistentSettings, key As String) As String
        Return settings.GetString(key)
    End Function
End Class
