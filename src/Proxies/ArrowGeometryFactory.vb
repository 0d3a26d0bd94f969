''' <summary>
''' Create, CreateArrow and CreateDimension all pass the two points, the normal, the offset and the
''' direction unchanged to BrepOperations.CreateLinearDimension and return the LinearDimension it
''' builds, so the three are interchangeable. Their result has the type that the ArrowBuilder
''' classes store on a Last and that AttributeFactory2 adds to a document's object table, so one
''' built dimension can take either path.
''' </summary>
Friend NotInheritable Class ArrowGeometryFactory
    Friend Shared Function Create(ByVal pointA As Rhino.Geometry.Point3d, ByVal pointB As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal offset As Double, ByVal direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.LinearDimension
        Return BrepOperations.CreateLinearDimension(pointA, pointB, normal, offset, direction)
    End Function
    Friend Shared Function CreateArrow(ByVal pointA As Rhino.Geometry.Point3d, ByVal pointB As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal offset As Double, ByVal direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.LinearDimension
        Return BrepOperations.CreateLinearDimension(pointA, pointB, normal, offset, direction)
    End Function
    Friend Shared Function CreateDimension(ByVal pointA As Rhino.Geometry.Point3d, ByVal pointB As Rhino.Geometry.Point3d, ByVal normal As Rhino.Geometry.Vector3d, ByVal offset As Double, ByVal direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.LinearDimension
        Return BrepOperations.CreateLinearDimension(pointA, pointB, normal, offset, direction)
    End Function
End Class
