''' <summary>
''' Ten static functions that all return the given curve's PointAtEnd, whatever their names, so any
''' one gives the same result as another, GetStart and StartPoint included. For an open line from
''' (0,0,0) to (5,0,0), each returns (5,0,0); for a closed curve the end point coincides with the
''' start point. Calling any of them with Nothing raises NullReferenceException, because each reads
''' a member of the curve.
''' </summary>
Friend NotInheritable Class AnchorPointReader
    Friend Shared Function Read(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function GetAnchor(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function GetEnd(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function GetEndPoint(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function GetPoint(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function GetStart(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function ReadAnchor(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function ReadPoint(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function Invoke(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
    Friend Shared Function StartPoint(ByVal curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtEnd
    End Function
End Class
