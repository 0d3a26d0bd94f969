''' <summary>
''' Widens a single-precision Point3f to Point3d; 0.1f becomes 0.100000001490116.
''' </summary>
Friend NotInheritable Class PointConverter
    Friend Shared Function ToPoint3d(point As Rhino.Geometry.Point3f) As Rhino.Geometry.Point3d
        Return New Rhino.Geometry.Point3d(point)
    End Function
End Class
