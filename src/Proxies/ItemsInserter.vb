Friend NotInheritable Class ItemsInserter
    ''' <summary>
    ''' Adds a link covering length characters from start, tagged with linkData, and returns the new
    ''' link.
    ''' </summary>
    Friend Shared Function Insert(ByVal links As LinkLabel.LinkCollection, ByVal start As Integer, ByVal length As Integer, ByVal linkData As Object) As LinkLabel.Link
        Return links.Add(start, length, linkData)
    End Function
End Class
