''' <summary>
''' Returns the plane's Y axis vector from Plane.YAxis.
''' </summary>
Friend NotInheritable Class PlaneYAxisReader
    Friend Shared Function GetAxis(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Vector3d
        Return plane.YAxis
    End Function
End Class
