''' <summary>
''' Reads axis vectors from a Plane passed by value, so the caller's plane stays unchanged.
''' </summary>
Friend NotInheritable Class PlaneAxisGetter
    Friend Shared Function GetXAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.XAxis
    End Function
    ''' <summary>
    ''' Returns the X axis, exactly as GetXAxis does.
    ''' </summary>
    Friend Shared Function GetAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.XAxis
    End Function
    ''' <summary>
    ''' Plane.Normal is the plane's Z axis.
    ''' </summary>
    Friend Shared Function Normal(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.Normal
    End Function
    Friend Shared Function GetYAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.XAxis
    End Function
    Friend Shared Function YAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.XAxis
    End Function
End Class
