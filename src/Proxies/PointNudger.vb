''' <summary>
''' Transforms a Point3d in place; Apply and Transform are identical, and the ByRef parameter
''' matters because Point3d is a structure, so a ByVal copy would drop the change.
''' </summary>
Friend NotInheritable Class PointNudger
    Friend Shared Sub Apply(ByRef point As Rhino.Geometry.Point3d, xform As Rhino.Geometry.Transform)
        point.Transform(xform)
    End Sub
    Friend Shared Sub Transform(ByRef point As Rhino.Geometry.Point3d, xform As Rhino.Geometry.Transform)
        point.Transform(xform)
    End Sub
End Class
