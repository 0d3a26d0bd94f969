''' <summary>
''' AddGeometry, AddObject and aaii each add the radial dimension to the document's object table
''' through ObjectTable.AddRadialDimension, using the given attributes, and return the Guid of the
''' new object. Every call creates a separate document object, so passing the same dimension twice
''' leaves two objects in the table.
''' </summary>
Friend NotInheritable Class AttributeCreatorAlt
    Friend Shared Function AddGeometry(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.RadialDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddRadialDimension(dimension, attributes)
    End Function
    Friend Shared Function AddObject(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.RadialDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddRadialDimension(dimension, attributes)
    End Function
    Friend Shared Function aaii(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.RadialDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddRadialDimension(dimension, attributes)
    End Function
End Class
