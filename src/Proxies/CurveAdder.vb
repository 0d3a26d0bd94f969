''' <summary>
''' Adds a curve to a document's object table and returns the new object's Guid; Add applies the
''' given ObjectAttributes, AddCurve does not.
''' </summary>
Friend NotInheritable Class CurveAdder
    Friend Shared Function AddCurve(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve) As Guid
        Return objects.AddCurve(curve)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddCurve(curve, attributes)
    End Function
End Class
