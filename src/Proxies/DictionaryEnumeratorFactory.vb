''' <summary>
''' Create and GetEnumerator return the same structure enumerator; adding or removing entries during
''' enumeration makes MoveNext throw InvalidOperationException.
''' </summary>
Friend NotInheritable Class DictionaryEnumeratorFactory
    Friend Shared Function Create(values As Dictionary(Of String, Double)) As Dictionary(Of String, Double).Enumerator
        Return values.GetEnumerator()
    End Function
    Friend Shared Function GetEnumerator(ByVal values As Dictionary(Of String, Double)) As Dictionary(Of String, Double).Enumerator
        Return values.GetEnumerator()
    End Function
End Class
