''' <summary>
''' Returns the dictionary's struct enumerator. Adding or removing entries while it is in use makes
''' its next MoveNext throw InvalidOperationException.
''' </summary>
Friend NotInheritable Class ObjectEnumerator
    Friend Shared Function GetEnumerator(Of TKey, TValue)(dict As Dictionary(Of TKey, TValue)) As Dictionary(Of TKey, TValue).Enumerator
        Return dict.GetEnumerator()
    End Function
End Class
