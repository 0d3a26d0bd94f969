''' <summary>
''' Returns the Guid at the index; any index outside 0 to Count minus 1 makes the list throw.
''' </summary>
Friend NotInheritable Class GuidListItem
    Friend Shared Function Item(ids As List(Of Guid), index As Integer) As Guid
        Return ids(index)
    End Function
End Class
