''' <summary>
''' Appends a Guid to the list; a duplicate is added again, not merged.
''' </summary>
Friend NotInheritable Class GuidListAdder
    Friend Shared Sub Add(ids As List(Of Guid), id As Guid)
        ids.Add(id)
    End Sub
End Class
