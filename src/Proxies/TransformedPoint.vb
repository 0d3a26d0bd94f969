''' <summary>
''' Applies the transform to the point and returns the resulting point.
''' </summary>
Friend NotInheritable Class TransformedPoint
    Friend Shared Function wdk(point As Rhino.Geometry.Point3d, xform As Rhino.Geometry.Transform) As Rhino.Geometry.Point3d
        Return xform * point
    End Function
End Class
