''' <summary>
''' Five members each return the straight-line distance between two points via DistanceTo and differ
''' only in name; (0,0,0) to (3,4,0) gives 5.
''' </summary>
Friend NotInheritable Class PointDistance
    Friend Shared Function Measure(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
    Friend Shared Function Between(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
    Friend Shared Function Distance(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
    Friend Shared Function GetDistance(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
    ''' <summary>
    ''' The argument order does not matter, because the distance from a to b equals the distance
    ''' from b to a.
    ''' </summary>
    Friend Shared Function Invoke(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
End Class
