''' <summary>
''' GetValue, ReadValue and uxf make the same call: each returns the string stored under key in the
''' given persistent settings.
''' </summary>
Friend NotInheritable Class DataClient
    Friend Shared Function GetValue(settings As Rhino.PersistentSettings, key As String) As String
        Return settings.GetString(key)
    End Function
    Friend Shared Function ReadValue(settings As Rhino.PersistentSettings, key As String) As String
        Return settings.GetString(key)
    End Function
    Friend Shared Function uxf(settings As Rhino.PersistentSettings, key As String) As String
        Return settings.GetString(key)
    End Function
End Class

