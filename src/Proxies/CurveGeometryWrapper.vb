''' <summary>
''' Returns a duplicate of the curve, typed as GeometryBase.
''' </summary>
Friend NotInheritable Class CurveGeometryWrapper
    Friend Shared Function Wrap(curve As Rhino.Geometry.Curve) As Rhino.Geometry.GeometryBase
        Return curve.Duplicate()
    End Function
End Class
