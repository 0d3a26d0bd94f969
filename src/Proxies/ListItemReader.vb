''' <summary>
''' GetItem returns the element at index for String or Double lists. An index outside 0 to Count-1
''' throws ArgumentOutOfRangeException.
''' </summary>
Friend NotInheritable Class ListItemReader
    Friend Shared Function GetItem(items As List(Of String), index As Integer) As String
        Return items(index)
    End Function
    Friend Shared Function GetItem(ByVal list As List(Of Double), ByVal index As Integer) As Double
        Return list(index)
    End Function
End Class
