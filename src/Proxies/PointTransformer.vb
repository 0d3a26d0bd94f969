''' <summary>
''' Applies a Transform to a Point3d and returns the new point, leaving the ByVal argument
''' unchanged; for a translation by (0,0,5), point (1,2,3) becomes (1,2,8).
''' </summary>
Friend NotInheritable Class PointTransformer
    Friend Shared Function Transform(point As Rhino.Geometry.Point3d, xform As Rhino.Geometry.Transform) As Rhino.Geometry.Point3d
        Return xform * point
    End Function
    Friend Shared Function Apply(point As Rhino.Geometry.Point3d, xform As Rhino.Geometry.Transform) As Rhino.Geometry.Point3d
        Return xform * point
    End Function
End Class
