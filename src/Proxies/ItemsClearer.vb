Friend NotInheritable Class ItemsClearer
    ''' <summary>
    ''' Removes every link from the given LinkLabel link collection.
    ''' </summary>
    Friend Shared Sub Clear(ByVal links As LinkLabel.LinkCollection)
        links.Clear()
    End Sub
End Class
