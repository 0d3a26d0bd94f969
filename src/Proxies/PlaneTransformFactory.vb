Friend NotInheritable Class PlaneTransformFactory
    Friend Shared Function PlaneToPlane(planeFrom As Rhino.Geometry.Plane, planeTo As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.PlaneToPlane(planeFrom, planeTo)
    End Function
End Class
