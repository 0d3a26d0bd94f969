''' <summary>
''' Moves a point by a vector through Point3d.Add; Move, Project and agxi are identical. Each takes
''' the vector first but passes the point first to Add, and for vector (0,0,5) with point (1,2,3)
''' every one returns (1,2,8).
''' </summary>
Friend NotInheritable Class PointProjector
    Friend Shared Function Move(vector As Rhino.Geometry.Vector3d, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Add(point, vector)
    End Function
    Friend Shared Function Project(vector As Rhino.Geometry.Vector3d, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Add(point, vector)
    End Function
    Friend Shared Function agxi(vector As Rhino.Geometry.Vector3d, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Add(point, vector)
    End Function
End Class
