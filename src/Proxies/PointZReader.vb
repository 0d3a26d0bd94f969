''' <summary>
''' Returns the X component of a Point3f as a Single; for (1,2,3) it returns 1.
''' </summary>
Friend NotInheritable Class PointZReader
    Friend Shared Function Read(vertex As Rhino.Geometry.Point3f) As Single
        Return vertex.X
    End Function
End Class
