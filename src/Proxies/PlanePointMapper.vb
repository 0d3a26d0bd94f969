Friend NotInheritable Class PlanePointMapper
    ' CreateThongHole's twin, CreateToeCrest, places the same probe point with
    ' PointOffsetter.Offset(InsertBrepReader.GetBrep(...), point): the closest point on the brep.
    Friend Shared Function PointAt(brep As Rhino.Geometry.Brep, testPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return brep.ClosestPoint(testPoint)
    End Function
    Friend Shared Function ClosestPoint(plane As Rhino.Geometry.Plane, testPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return plane.ClosestPoint(testPoint)
    End Function
End Class
