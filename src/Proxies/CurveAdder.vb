Friend NotInheritable Class CurveAdder
    Friend Shared Function AddCurve(objects As Rhino.DocObjects.Tables.ObjectTable, curve As Rhino.Geometry.Curve) As Guid
        Return objects.AddCurve(curve)
    End Function
End Class
