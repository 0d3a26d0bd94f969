''' <summary>
''' Makes plane-to-plane transforms: mapping WorldXY onto a copy moved to (10,0,0) yields a pure
''' 10-unit shift along X.
''' </summary>
Friend NotInheritable Class PlaneTransformFactory
    Friend Shared Function Create(ByVal source As Rhino.Geometry.Plane, ByVal target As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.PlaneToPlane(source, target)
    End Function
    ''' <summary>
    ''' PlaneToPlane repeats Create with renamed parameters.
    ''' </summary>
    Friend Shared Function PlaneToPlane(planeFrom As Rhino.Geometry.Plane, planeTo As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.PlaneToPlane(planeFrom, planeTo)
    End Function
End Class
