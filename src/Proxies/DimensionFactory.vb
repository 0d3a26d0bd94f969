''' <summary>
''' Holds two lookup helpers. DimensionFactory offers four names with the same body; each passes
''' center, normal, start direction, radius, angle and offset unchanged and in order to
''' BrepOperations.CreateAngularDimension and returns its AngularDimension. DimensionFactory2 offers
''' eight names, and each calls ObjectTable.Find with an object id; none of them builds or adds
''' anything, Create included.
''' </summary>
Friend NotInheritable Class DimensionFactory
    Friend Shared Function Create(ByVal center As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal startDirection As Rhino.Geometry.Vector3d, ByVal radius As Double, ByVal angle As Double, ByVal offset As Double) As Rhino.Geometry.AngularDimension
        ' The argument order must match CreateAngularDimension's parameters; all six values are
        ' forwarded by value without any checks here.
        Return BrepOperations.CreateAngularDimension(center, normal, startDirection, radius, angle, offset)
    End Function
    Friend Shared Function CreateAngular(ByVal center As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal startDirection As Rhino.Geometry.Vector3d, ByVal radius As Double, ByVal angle As Double, ByVal offset As Double) As Rhino.Geometry.AngularDimension
        Return BrepOperations.CreateAngularDimension(center, normal, startDirection, radius, angle, offset)
    End Function
    Friend Shared Function CreateAngularDimension(ByVal center As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal startDirection As Rhino.Geometry.Vector3d, ByVal radius As Double, ByVal angle As Double, ByVal offset As Double) As Rhino.Geometry.AngularDimension
        Return BrepOperations.CreateAngularDimension(center, normal, startDirection, radius, angle, offset)
    End Function
    ''' <summary>
    ''' aham has the same body as Create, CreateAngular and CreateAngularDimension.
    ''' </summary>
    Friend Shared Function aham(ByVal center As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal startDirection As Rhino.Geometry.Vector3d, ByVal radius As Double, ByVal angle As Double, ByVal offset As Double) As Rhino.Geometry.AngularDimension
        Return BrepOperations.CreateAngularDimension(center, normal, startDirection, radius, angle, offset)
    End Function
End Class
''' <summary>
''' Resolves a document object by its Guid through ObjectTable.Find, so the result is Nothing when
''' the table holds no object with that id.
''' </summary>
Friend NotInheritable Class DimensionFactory2
    ''' <summary>
    ''' Create only looks the object up; it adds nothing to the table.
    ''' </summary>
    Friend Shared Function Create(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function Find(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function FindById(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function FindGeometry(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function FindId(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function FindObject(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    ''' <summary>
    ''' ujj, like the other seven functions here, returns the Find result unchanged.
    ''' </summary>
    Friend Shared Function ujj(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
End Class

