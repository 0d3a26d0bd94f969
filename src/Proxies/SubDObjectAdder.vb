Friend NotInheritable Class SubDObjectAdder
    Friend Shared Function AddSubD(objects As Rhino.DocObjects.Tables.ObjectTable, subD As Rhino.Geometry.SubD, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSubD(subD, attributes)
    End Function
End Class
