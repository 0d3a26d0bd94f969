''' <summary>
''' Returns the point halfway between a and b by averaging their coordinates, so (2,0,0) and (4,4,0)
''' gives (3,2,0).
''' </summary>
Friend NotInheritable Class MidpointFactory
    Friend Shared Function Between(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return (a + b) / 2
    End Function
End Class
