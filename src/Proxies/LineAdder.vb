''' <summary>
''' Adds a line to a document's object table and returns the Guid the table gives the new object.
''' The second overload also applies the given attributes.
''' </summary>
Friend NotInheritable Class LineAdder
    Friend Shared Function AddLine(objects As Rhino.DocObjects.Tables.ObjectTable, line As Rhino.Geometry.Line) As Guid
        Return objects.AddLine(line)
    End Function
    Friend Shared Function AddLine(objects As Rhino.DocObjects.Tables.ObjectTable, line As Rhino.Geometry.Line, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddLine(line, attributes)
    End Function
End Class
