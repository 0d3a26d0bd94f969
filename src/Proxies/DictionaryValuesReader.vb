''' <summary>
''' Returns a live view, so later changes to the dictionary appear in the collection.
''' </summary>
Friend NotInheritable Class DictionaryValuesReader
    Friend Shared Function GetValues(values As Dictionary(Of String, Double)) As Dictionary(Of String, Double).ValueCollection
        Return values.Values
    End Function
End Class
