''' <summary>
''' Starts an enumerator over a dictionary's values, positioned before the first value.
''' </summary>
Friend NotInheritable Class ValueEnumeratorFactory
    Friend Shared Function Create(values As Dictionary(Of String, Double).ValueCollection) As Dictionary(Of String, Double).ValueCollection.Enumerator
        Return values.GetEnumerator()
    End Function
End Class
