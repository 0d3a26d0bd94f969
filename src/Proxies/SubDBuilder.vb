''' <summary>
''' Adds the SubD shape with the attributes to the object table and returns the new object's Guid.
''' </summary>
Friend NotInheritable Class SubDBuilder
    Friend Shared Function Build(ByVal objects As Rhino.DocObjects.Tables.ObjectTable, ByVal shape As Rhino.Geometry.SubD, ByVal attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSubD(shape, attributes)
    End Function
End Class
