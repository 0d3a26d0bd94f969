''' <summary>
''' All six methods, GetZAxis and ZAxis among them, return the plane's YAxis and nothing else, so
''' the name chosen never changes the result. For example, Plane.WorldXY gives (0,1,0) from every
''' one of them. For a plane built from a point and a normal, the result is that plane's Y axis, not
''' the normal it was built from.
''' </summary>
Friend NotInheritable Class NormalCalc
    Friend Shared Function GetNormal(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
    Friend Shared Function Compute(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
    Friend Shared Function GetZAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
    Friend Shared Function GetYAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
    Friend Shared Function GetVector(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
    Friend Shared Function ZAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
End Class
