Friend NotInheritable Class ItemsAccessor
    ''' <summary>
    ''' Returns the LinkLabel's Links collection, which ItemsClearer and ItemsInserter then modify.
    ''' </summary>
    Friend Shared Function GetItems(ByVal l As LinkLabel) As LinkLabel.LinkCollection
        Return l.Links
    End Function
End Class
