''' <summary>
''' Wraps ContainsKey; a Nothing key of a reference type throws ArgumentNullException.
''' </summary>
Friend NotInheritable Class DictionaryChecker
    Friend Shared Function Contains(Of TKey, TValue)(dict As Dictionary(Of TKey, TValue), key As TKey) As Boolean
        Return dict.ContainsKey(key)
    End Function
End Class
