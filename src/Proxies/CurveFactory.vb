''' <summary>
''' Subtracts points and projects curves onto planes. The nine methods of CurveFactory2 are
''' identical whatever their names: each returns the vector a - b, which runs from b to a, so the
''' order of the arguments sets its direction. CurveFactory projects a curve onto a plane with
''' Curve.ProjectToPlane, and offers that one call under three names.
''' </summary>
Friend NotInheritable Class CurveFactory2
    ''' <summary>
    ''' Example: a = (3, 4, 0) and b = (1, 1, 0) give (2, 3, 0), and swapping the arguments gives
    ''' (-2, -3, 0). No line or curve object is created, only a vector.
    ''' </summary>
    Friend Shared Function Create(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function Between(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function CreateLine(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function Difference(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function Direction(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function GetDirection(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function VectorBetween(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function Invoke(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
    Friend Shared Function Subtract(ByVal a As Rhino.Geometry.Point3d, ByVal b As Rhino.Geometry.Point3d) As Rhino.Geometry.Vector3d
        Return a - b
    End Function
End Class
Friend NotInheritable Class CurveFactory
    ''' <summary>
    ''' The projected curve comes back as the result of the call. The caller must handle that result
    ''' rather than expect the argument to change.
    ''' </summary>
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
