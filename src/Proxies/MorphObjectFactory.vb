''' <summary>
''' Adds a point object to the document's object table and returns the new object's id.
''' </summary>
Friend NotInheritable Class MorphObjectFactory
    Friend Shared Function AddPoint(objects As Rhino.DocObjects.Tables.ObjectTable, point As Rhino.Geometry.Point3d) As Guid
        Return objects.AddPoint(point)
    End Function
End Class
