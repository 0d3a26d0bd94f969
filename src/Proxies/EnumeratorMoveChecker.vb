Friend NotInheritable Class EnumeratorMoveChecker
    Friend Shared Function MoveNext(ByRef entries As Dictionary(Of String, Double).Enumerator) As Boolean
        Return entries.MoveNext()
    End Function
End Class
