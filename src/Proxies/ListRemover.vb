''' <summary>
''' Removes the first element equal to item. If item is absent, the list is left unchanged and the
''' Boolean result is discarded.
''' </summary>
Friend NotInheritable Class ListRemover
    Friend Shared Sub Remove(items As List(Of String), item As String)
        items.Remove(item)
    End Sub
End Class
