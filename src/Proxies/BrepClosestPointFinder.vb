''' <summary>
''' Returns the brep point nearest testPoint via Brep.ClosestPoint, with no distance limit.
''' </summary>
Friend NotInheritable Class BrepClosestPointFinder
    Friend Shared Function ClosestPoint(brep As Rhino.Geometry.Brep, testPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return brep.ClosestPoint(testPoint)
    End Function
End Class
