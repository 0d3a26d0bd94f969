''' <summary>
''' Adds a polyline to a document object table, with or without attributes, and returns the new
''' object's Guid, or Guid.Empty when nothing was added.
''' </summary>
Friend NotInheritable Class PolylineAdder
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, polyline As Rhino.Geometry.Polyline) As Guid
        Return objects.AddPolyline(polyline)
    End Function
    Friend Shared Function AddPolyline(objects As Rhino.DocObjects.Tables.ObjectTable, polyline As Rhino.Geometry.Polyline, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddPolyline(polyline, attributes)
    End Function
End Class
