''' <summary>
''' Adds the value to the end of the caller's list, so the list the caller holds grows by one.
''' </summary>
Friend NotInheritable Class VectorAppender
    Friend Shared Sub Append(ByVal list As List(Of Double), ByVal value As Double)
        list.Add(value)
    End Sub
End Class
