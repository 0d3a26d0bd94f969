Friend NotInheritable Class PointFactory2
    Friend Shared Function GetOrigin(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Point3d
        Return plane.Origin
    End Function
    Friend Shared Function Invoke(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Point3d
        Return plane.Origin
    End Function
End Class
