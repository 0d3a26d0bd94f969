''' <summary>
''' Returns the straight-line distance between two Rhino points through Point3d.DistanceTo, so
''' (0,0,0) to (3,4,0) gives 5.
''' </summary>
Friend NotInheritable Class DistanceCalculator
    Friend Shared Function Distance(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
End Class
