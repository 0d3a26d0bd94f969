Friend NotInheritable Class aar
    ''' <summary>
    ''' Stores the string under the given key in Rhino PersistentSettings through SetString,
    ''' overwriting any earlier entry.
    ''' </summary>
    Friend Shared Sub uxz(settings As Rhino.PersistentSettings, key As String, value As String)
        settings.SetString(key, value)
    End Sub
End Class

