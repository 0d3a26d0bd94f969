Friend NotInheritable Class IntersectionPointReader
    ''' <summary>
    ''' Returns PointA of a Rhino intersection event, the point on the first of the intersected
    ''' geometries. GetPointA, GetPoint, Read, Invoke and PointA all return that same property, so
    ''' callers may use any of them. PointB is never read here.
    ''' </summary>
    Friend Shared Function GetPointA(intersectionEvent As Rhino.Geometry.Intersect.IntersectionEvent) As Rhino.Geometry.Point3d
        Return intersectionEvent.PointA
    End Function
    Friend Shared Function GetPoint(e As Rhino.Geometry.Intersect.IntersectionEvent) As Rhino.Geometry.Point3d
        Return e.PointA
    End Function
    Friend Shared Function Read(e As Rhino.Geometry.Intersect.IntersectionEvent) As Rhino.Geometry.Point3d
        Return e.PointA
    End Function
    Friend Shared Function Invoke(intersectionEvent As Rhino.Geometry.Intersect.IntersectionEvent) As Rhino.Geometry.Point3d
        Return intersectionEvent.PointA
    End Function
    Friend Shared Function PointA(intersectionEvent As Rhino.Geometry.Intersect.IntersectionEvent) As Rhino.Geometry.Point3d
        Return intersectionEvent.PointA
    End Function
End Class
