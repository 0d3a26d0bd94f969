''' <summary>
''' Returns the value half of a dictionary entry, for any key and value types.
''' </summary>
Friend NotInheritable Class EntryAccessor
    Friend Shared Function GetValue(Of TKey, TValue)(entry As KeyValuePair(Of TKey, TValue)) As TValue
        Return entry.Value
    End Function
End Class
