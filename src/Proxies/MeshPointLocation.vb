''' <summary>
''' Returns the three-dimensional location stored in the given mesh point.
''' </summary>
Friend NotInheritable Class MeshPointLocation
    Friend Shared Function Invoke(meshPoint As Rhino.Geometry.MeshPoint) As Rhino.Geometry.Point3d
        Return meshPoint.Point
    End Function
End Class
