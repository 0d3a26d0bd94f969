''' <summary>
''' Makes the same IsPointInside call as PointContainment.IsInside, with identical parameters.
''' </summary>
Friend NotInheritable Class PointInsideTest
    Friend Shared Function IsInside(brep As Rhino.Geometry.Brep, point As Rhino.Geometry.Point3d, tolerance As Double, strictlyIn As Boolean) As Boolean
        Return brep.IsPointInside(point, tolerance, strictlyIn)
    End Function
End Class
