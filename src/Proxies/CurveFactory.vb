Friend NotInheritable Class CurveFactory2
    Friend Shared Function Create(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function ucb(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function Between(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function CreateLine(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function Difference(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function Direction(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function GetDirection(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
    Friend Shared Function VectorBetween(ByVal fromPoint As Rhino.Geometry.Point3d, ByVal toPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return toPoint - fromPoint
    End Function
End Class
Friend NotInheritable Class CurveFactory
    Friend Shared Function Create(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.ProjectToPlane(curve, plane)
    End Function
    Friend Shared Function Project(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.ProjectToPlane(curve, plane)
    End Function
    Friend Shared Function ProjectToPlane(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.ProjectToPlane(curve, plane)
    End Function
End Class
