''' <summary>
''' Supplies object attributes from DocumentSettings and adds linear dimensions to a document.
''' AttributeFactory returns LastAttributes and AttributeFactory3 returns FootCurveAttributes, each
''' converted with CType to ObjectAttributes; the conversion throws InvalidCastException if the
''' stored value is not an ObjectAttributes, and Nothing passes through as Nothing. Because
''' ObjectAttributes is a class, the result is the same instance held in the settings, and changing
''' it changes the settings. AttributeFactory2 adds a LinearDimension with such attributes and
''' returns the Guid of the new object.
''' </summary>
Friend NotInheritable Class AttributeFactory
    Friend Shared Function CreateAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
    Friend Shared Function Create(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
    Friend Shared Function aaea(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.LastAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
''' <summary>
''' AddGeometry, AddObject and aaia are interchangeable, and each call adds a new object, as
''' AttributeCreatorAlt does for radial dimensions.
''' </summary>
Friend NotInheritable Class AttributeFactory2
    Friend Shared Function AddGeometry(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.LinearDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddLinearDimension(dimension, attributes)
    End Function
    Friend Shared Function AddObject(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.LinearDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddLinearDimension(dimension, attributes)
    End Function
    Friend Shared Function aaia(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.LinearDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddLinearDimension(dimension, attributes)
    End Function
End Class
Friend NotInheritable Class AttributeFactory3
    Friend Shared Function Create(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.FootCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
