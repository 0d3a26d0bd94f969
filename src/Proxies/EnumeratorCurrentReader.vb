Friend NotInheritable Class EnumeratorCurrentReader
    Friend Shared Function Current(e As Dictionary(Of String, Double).Enumerator) As KeyValuePair(Of String, Double)
        Return e.Current
    End Function
End Class
