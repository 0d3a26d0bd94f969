''' <summary>
''' Subtracting points yields the vector from b to a: (5,5,0) minus (2,1,0) is (3,4,0).
''' </summary>
Friend NotInheritable Class PointDifferenceCalculator
    Friend Shared Function Subtract(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
End Class
