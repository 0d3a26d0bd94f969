Friend NotInheritable Class SelectionReader
    Friend Shared Function GetSelection() As List(Of String)
        Return New List(Of String)()
    End Function
End Class
