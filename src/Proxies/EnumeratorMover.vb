''' <summary>
''' Generic MoveNext. ByRef makes the caller's struct enumerator advance, not a copy of it.
''' </summary>
Friend NotInheritable Class EnumeratorMover
    Friend Shared Function MoveNext(Of TKey, TValue)(ByRef enumerator As Dictionary(Of TKey, TValue).Enumerator) As Boolean
        Return enumerator.MoveNext()
    End Function
End Class
