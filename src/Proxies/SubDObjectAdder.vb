''' <summary>
''' Adds the SubD with the attributes to the object table. Add and AddSubD behave identically, each
''' returning the new object's Guid, or Guid.Empty when the add fails.
''' </summary>
Friend NotInheritable Class SubDObjectAdder
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, subd As Rhino.Geometry.SubD, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSubD(subd, attributes)
    End Function
    Friend Shared Function AddSubD(objects As Rhino.DocObjects.Tables.ObjectTable, subD As Rhino.Geometry.SubD, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSubD(subD, attributes)
    End Function
End Class
