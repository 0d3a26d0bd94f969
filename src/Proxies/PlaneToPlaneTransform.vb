''' <summary>
''' Makes the same Transform.PlaneToPlane call as PlaneToPlaneFactory, under the member name wdg.
''' </summary>
Friend NotInheritable Class PlaneToPlaneTransform
    Friend Shared Function wdg(plane0 As Rhino.Geometry.Plane, plane1 As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.PlaneToPlane(plane0, plane1)
    End Function
End Class
