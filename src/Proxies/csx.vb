Friend NotInheritable Class csx
    ''' <summary>
    ''' Adds the angular dimension to the Rhino object table with the supplied attributes. It
    ''' returns the Guid that the table assigns to the new object.
    ''' </summary>
    Friend Shared Function aaie(objects As Rhino.DocObjects.Tables.ObjectTable, dimension As Rhino.Geometry.AngularDimension, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddAngularDimension(dimension, attributes)
    End Function
End Class
