''' <summary>
''' Returns the plane's Z axis, which is also its normal.
''' </summary>
Friend NotInheritable Class PlaneZAxisGetter
    Friend Shared Function GetAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.ZAxis
    End Function
End Class
