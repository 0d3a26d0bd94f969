''' <summary>
''' GetKey and Key both return the string key of a string-to-Double dictionary entry.
''' </summary>
Friend NotInheritable Class EntryKeyReader
    Friend Shared Function GetKey(entry As KeyValuePair(Of String, Double)) As String
        Return entry.Key
    End Function
    Friend Shared Function Key(entry As KeyValuePair(Of String, Double)) As String
        Return entry.Key
    End Function
End Class
