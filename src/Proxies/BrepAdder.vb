Friend NotInheritable Class BrepAdder
    ''' <summary>
    ''' Both members add the Brep to the document's object table and return the Guid of the new
    ''' object.
    ''' </summary>
    Friend Shared Function AddBrep(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep) As Guid
        Return objects.AddBrep(brep)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep) As Guid
        Return objects.AddBrep(brep)
    End Function
End Class
