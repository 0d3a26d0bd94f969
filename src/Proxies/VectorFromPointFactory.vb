''' <summary>
''' Both members build a vector with the point's own coordinates, so point (1,2,3) becomes vector
''' (1,2,3).
''' </summary>
Friend NotInheritable Class VectorFromPointFactory
    Friend Shared Function Create(point As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return New Rhino.Geometry.Vector3d(point)
    End Function
    Friend Shared Function FromPoint(point As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return New Rhino.Geometry.Vector3d(point)
    End Function
End Class
