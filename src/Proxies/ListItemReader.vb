Friend NotInheritable Class ListItemReader
    Friend Shared Function GetItem(ByVal list As List(Of Double), ByVal index As Integer) As Double
        Return list(index)
    End Function
End Class
