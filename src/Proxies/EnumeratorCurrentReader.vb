''' <summary>
''' Reads the current entry of a string-to-Double dictionary enumerator. Current takes the struct by
''' value, which does no harm because reading never advances it.
''' </summary>
Friend NotInheritable Class EnumeratorCurrentReader
    Friend Shared Function Current(e As Dictionary(Of String, Double).Enumerator) As KeyValuePair(Of String, Double)
        Return e.Current
    End Function
    Friend Shared Function GetCurrent(ByRef entries As Dictionary(Of String, Double).Enumerator) As KeyValuePair(Of String, Double)
        Return entries.Current
    End Function
End Class
