''' <summary>
''' Three members that each add a named view, under the given name, built from the viewport whose id
''' is given. Each returns the integer that NamedViewTable.Add reports for the new entry.
''' </summary>
Friend NotInheritable Class ViewAnnotator
    Friend Shared Function Annotate(views As Rhino.DocObjects.Tables.NamedViewTable, name As String, viewportId As Guid) As Integer
        Return views.Add(name, viewportId)
    End Function
    Friend Shared Function Add(views As Rhino.DocObjects.Tables.NamedViewTable, name As String, viewportId As Guid) As Integer
        Return views.Add(name, viewportId)
    End Function
    Friend Shared Function Save(views As Rhino.DocObjects.Tables.NamedViewTable, name As String, viewportId As Guid) As Integer
        Return views.Add(name, viewportId)
    End Function
End Class
