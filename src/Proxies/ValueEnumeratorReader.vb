''' <summary>
''' Returns the current value; call it only after MoveNext has returned True.
''' </summary>
Friend NotInheritable Class ValueEnumeratorReader
    Friend Shared Function Current(e As Dictionary(Of String, Double).ValueCollection.Enumerator) As Double
        Return e.Current
    End Function
End Class
