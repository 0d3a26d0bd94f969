''' <summary>
''' Returns the point on the Brep nearest to testPoint, through Brep.ClosestPoint.
''' </summary>
Friend NotInheritable Class ClosestPointFinder
    Friend Shared Function Find(b As Rhino.Geometry.Brep, testPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return b.ClosestPoint(testPoint)
    End Function
End Class
