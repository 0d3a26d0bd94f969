''' <summary>
''' Returns the start point of a curve through Curve.PointAtStart. Each of the ten methods reads the
''' start, whatever its name, so EndPoint and GetEnd give the same point as GetStart. For a line
''' from (0,0,0) to (10,0,0) each returns (0,0,0), and on a closed curve start and end coincide.
''' Passing Nothing throws NullReferenceException.
''' </summary>
Friend NotInheritable Class PointReader
    Friend Shared Function EndPoint(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function GetEnd(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function GetLocation(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function GetPoint(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function GetStart(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function GetStartPoint(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function PointAtStart(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function Read(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
    Friend Shared Function ReadPoint(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Point3d
        Return curve.PointAtStart
    End Function
End Class

