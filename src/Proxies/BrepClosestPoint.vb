''' <summary>
''' Two identical wrappers, Invoke and Find, that return the point on the brep nearest a test point,
''' using Brep.ClosestPoint with no distance limit.
''' </summary>
Friend NotInheritable Class BrepClosestPoint
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return brep.ClosestPoint(point)
    End Function
    Friend Shared Function Find(brep As Rhino.Geometry.Brep, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return brep.ClosestPoint(point)
    End Function
End Class
