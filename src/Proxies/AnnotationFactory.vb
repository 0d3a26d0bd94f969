''' <summary>
''' Create forwards its style, annotation type, plane and three points unchanged to
''' RadialDimension.Create and returns that result; AddGeometry adds an angular dimension with the
''' given attributes to an object table.
''' </summary>
Friend NotInheritable Class AnnotationFactory
    Friend Shared Function Create(ByVal style As Rhino.DocObjects.DimensionStyle, ByVal type As Rhino.Geometry.AnnotationType, ByVal plane As Rhino.Geometry.Plane, ByVal centerPoint As Rhino.Geometry.Point3d, ByVal radiusPoint As Rhino.Geometry.Point3d, ByVal dimLinePoint As Rhino.Geometry.Point3d) As Rhino.Geometry.RadialDimension
        Return Rhino.Geometry.RadialDimension.Create(style, type, plane, centerPoint, radiusPoint, dimLinePoint)
    End Function
    ''' <summary>
    ''' Returns the new object's id; Rhino's object table returns Guid.Empty when the add fails.
    ''' </summary>
    Friend Shared Function AddGeometry(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.AngularDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddAngularDimension(dimension, attributes)
    End Function
End Class
