''' <summary>
''' Compares points exactly by coordinate, so two points 0.000001 apart count as different; Differs
''' is the negation of AreEqual.
''' </summary>
Friend NotInheritable Class PointComparer
    Friend Shared Function Differs(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Boolean
        Return a <> b
    End Function
    Friend Shared Function AreEqual(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Boolean
        Return a = b
    End Function
End Class
