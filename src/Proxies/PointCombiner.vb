''' <summary>
''' Combines two points by returning BrepOperations.LineMidpoint of them.
''' </summary>
Friend NotInheritable Class PointCombiner
    Friend Shared Function Combine(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return BrepOperations.LineMidpoint(a, b)
    End Function
End Class
