''' <summary>
''' Tests exact coordinate equality, the same test as PointComparer.AreEqual.
''' </summary>
Friend NotInheritable Class PointEqualityCheck
    Friend Shared Function Invoke(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Boolean
        Return a = b
    End Function
End Class
