''' <summary>
''' Creates a new, empty Guid list with a count of zero for the other Guid list helpers.
''' </summary>
Friend NotInheritable Class GuidListFactory
    Friend Shared Function Create() As List(Of Guid)
        Return New List(Of Guid)()
    End Function
End Class
