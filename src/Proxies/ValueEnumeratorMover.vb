''' <summary>
''' Advances the enumerator; ByRef is needed because the enumerator is a structure.
''' </summary>
Friend NotInheritable Class ValueEnumeratorMover
    Friend Shared Function MoveNext(ByRef e As Dictionary(Of String, Double).ValueCollection.Enumerator) As Boolean
        Return e.MoveNext()
    End Function
End Class
