''' <summary>
''' Adds a vector to a point; (1,2,3) plus (0,0,5) gives (1,2,8).
''' </summary>
Friend NotInheritable Class PointVectorOperations
    Friend Shared Function Add(point As Rhino.Geometry.Point3d, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
End Class
