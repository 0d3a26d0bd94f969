''' <summary>
''' AddCurve, Invoke, AddGeometry, AddObject and Add are five names for one call. Each adds the
''' curve to the object table with the given attributes and returns the new Guid, or Guid.Empty when
''' Rhino rejects the curve. AddGeometry and AddObject take only curves despite their general names,
''' so other geometry needs ObjectAdder instead. ObjectFactory2 holds the single angular-dimension
''' add, which matches ObjectCreator.AddObject in parameters and result.
''' </summary>
Friend NotInheritable Class ObjectFactory
    Friend Shared Function AddCurve(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
    Friend Shared Function AddGeometry(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
    Friend Shared Function AddObject(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
End Class
Friend NotInheritable Class ObjectFactory2
    Friend Shared Function AddObject(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.AngularDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddAngularDimension(dimension, attributes)
    End Function
End Class
