''' <summary>
''' Provides point arithmetic on Rhino points. Calculate, Add, Compute, Offset and Invoke are five
''' identical methods that each return the point moved by the vector; for example, (1,2,3) moved by
''' (0,0,5) gives (1,2,8). Between averages two points, so (0,0,0) and (4,2,6) gives (2,1,3).
''' </summary>
Friend NotInheritable Class MidpointCalculator
    Friend Shared Function Calculate(ByVal point As Rhino.Geometry.Point3d, ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
    Friend Shared Function Add(ByVal point As Rhino.Geometry.Point3d, ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
    Friend Shared Function Compute(ByVal point As Rhino.Geometry.Point3d, ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
    Friend Shared Function Offset(ByVal point As Rhino.Geometry.Point3d, ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
    Friend Shared Function Invoke(ByVal point As Rhino.Geometry.Point3d, ByVal vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + vector
    End Function
    Friend Shared Function Between(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return (a + b) / 2
    End Function
End Class
