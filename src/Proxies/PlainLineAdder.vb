''' <summary>
''' Adds a line to the document's object table and returns the new object's Guid.
''' </summary>
Friend NotInheritable Class PlainLineAdder
    Friend Shared Function AddLine(objects As Rhino.DocObjects.Tables.ObjectTable, line As Rhino.Geometry.Line) As Guid
        Return objects.AddLine(line)
    End Function
End Class
