Friend NotInheritable Class ListAdder
    Friend Shared Sub Add(items As List(Of String), item As String)
        items.Add(item)
    End Sub
End Class
