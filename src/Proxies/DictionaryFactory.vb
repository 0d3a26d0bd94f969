''' <summary>
''' Create returns a new, empty dictionary from string keys to doubles.
''' </summary>
Friend NotInheritable Class DictionaryFactory
    Friend Shared Function Create() As Dictionary(Of String, Double)
        Return New Dictionary(Of String, Double)()
    End Function
End Class
