Friend NotInheritable Class PolylineAdder
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, polyline As Rhino.Geometry.Polyline) As Guid
        Return objects.AddPolyline(polyline)
    End Function
End Class
