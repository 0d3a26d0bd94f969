Friend NotInheritable Class ObjectAdder
    Friend Shared Function AddPoint(objects As Rhino.DocObjects.Tables.ObjectTable, point As Rhino.Geometry.Point3d, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddPoint(point, attributes)
    End Function
End Class
