''' <summary>
''' ByRef is needed because this enumerator is a struct: it must advance in the caller's copy, not
''' in a local one.
''' </summary>
Friend NotInheritable Class EnumeratorMoveChecker
    Friend Shared Function MoveNext(ByRef e As Dictionary(Of String, Double).Enumerator) As Boolean
        Return e.MoveNext()
    End Function
End Class
