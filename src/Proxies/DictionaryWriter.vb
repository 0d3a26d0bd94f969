''' <summary>
''' Add throws ArgumentException when the key is already present and leaves the dictionary
''' unchanged.
''' </summary>
Friend NotInheritable Class DictionaryWriter
    Friend Shared Sub Add(Of TKey, TValue)(dict As Dictionary(Of TKey, TValue), key As TKey, value As TValue)
        dict.Add(key, value)
    End Sub
End Class
