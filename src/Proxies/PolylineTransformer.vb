''' <summary>
''' Transforms the polyline in place and returns whether the transform succeeded.
''' </summary>
Friend NotInheritable Class PolylineTransformer
    Friend Shared Function Apply(polyline As Rhino.Geometry.Polyline, xform As Rhino.Geometry.Transform) As Boolean
        Return polyline.Transform(xform)
    End Function
End Class
