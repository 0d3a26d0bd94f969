''' <summary>
''' Six members each return Rhino's WorldXY plane: origin (0,0,0), X axis (1,0,0), Y axis (0,1,0).
''' Plane is a structure, so each caller gets its own value to move or rotate.
''' </summary>
Friend NotInheritable Class PlaneFactory2
    Friend Shared Function GetWorldXY() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function Create() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function GetPlane() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function Invoke() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function WorldXY() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function CreateWorldXY() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
End Class

''' <summary>
''' Scales about the plane's origin along its axes: factors 2, 1, 1 on WorldXY turn point (3,5,0)
''' into (6,5,0).
''' </summary>
Friend NotInheritable Class PlaneFactory
    Friend Shared Function Scale(plane As Rhino.Geometry.Plane, xScaleFactor As Double, yScaleFactor As Double, zScaleFactor As Double) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Scale(plane, xScaleFactor, yScaleFactor, zScaleFactor)
    End Function
End Class
