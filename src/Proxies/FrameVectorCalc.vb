''' <summary>
''' Each of the nine functions returns the given plane's ZAxis vector, whatever its name, so they
''' are interchangeable. Plane and Vector3d are structures, so the plane arrives as a copy, and
''' changing the returned vector never touches the caller's plane. No function normalizes or
''' otherwise alters the axis before returning it.
''' </summary>
Friend NotInheritable Class FrameVectorCalc
    Friend Shared Function GetAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function Calculate(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function Compute(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function GetNormal(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function GetVector(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function GetXAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function ufd(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function Invoke(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
    Friend Shared Function XAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
End Class
