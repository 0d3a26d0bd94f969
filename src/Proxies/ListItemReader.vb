Friend NotInheritable Class ListItemReader
    Friend Shared Function GetItem(items As List(Of String), index As Integer) As String
        Return items(index)
    End Function
End Class
