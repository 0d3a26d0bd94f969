''' <summary>
''' Matches, wzm and Contains are interchangeable: each returns items.Contains(item), which compares
''' strings by case-sensitive ordinal equality and throws if items is Nothing.
''' </summary>
Friend NotInheritable Class KeyMatcher
    Friend Shared Function Matches(items As List(Of String), item As String) As Boolean
        Return items.Contains(item)
    End Function
    Friend Shared Function wzm(items As List(Of String), item As String) As Boolean
        Return items.Contains(item)
    End Function
    Friend Shared Function Contains(items As List(Of String), item As String) As Boolean
        Return items.Contains(item)
    End Function
End Class
