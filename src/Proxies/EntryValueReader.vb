''' <summary>
''' GetValue and Value both return the Double value of a string-to-Double dictionary entry.
''' </summary>
Friend NotInheritable Class EntryValueReader
    Friend Shared Function GetValue(entry As KeyValuePair(Of String, Double)) As Double
        Return entry.Value
    End Function
    Friend Shared Function Value(entry As KeyValuePair(Of String, Double)) As Double
        Return entry.Value
    End Function
End Class
