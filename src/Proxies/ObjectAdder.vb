''' <summary>
''' AddPoint adds a point to the object table, and the Add overload that takes geometry adds any
''' GeometryBase; both use the given attributes and return the new object's Guid. The Add overload
''' that takes two Objects is unrelated to the document. It applies Visual Basic's late-bound +
''' operator, decided by the runtime types of its arguments. For example, boxed 2.0 and 3.0 give
''' 5.0, and two strings are concatenated.
''' </summary>
Friend NotInheritable Class ObjectAdder
    Friend Shared Function AddPoint(objects As Rhino.DocObjects.Tables.ObjectTable, point As Rhino.Geometry.Point3d, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddPoint(point, attributes)
    End Function
    Friend Shared Function Add(a As Object, b As Object) As Object
        Return CompilerServices.Operators.AddObject(a, b)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, geometry As Rhino.Geometry.GeometryBase, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.Add(geometry, attributes)
    End Function
End Class
