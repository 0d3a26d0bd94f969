''' <summary>
''' Returns the number of strings in a list via Count; the three functions agree, and an empty list
''' gives 0.
''' </summary>
Friend NotInheritable Class CountReader
    Friend Shared Function Read(items As List(Of String)) As Integer
        Return items.Count
    End Function
    Friend Shared Function Count(items As List(Of String)) As Integer
        Return items.Count
    End Function
    Friend Shared Function GetCount(items As List(Of String)) As Integer
        Return items.Count
    End Function
End Class
