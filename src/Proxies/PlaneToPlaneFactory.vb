''' <summary>
''' Builds the transform that maps the source plane onto the target, origin to origin and axes to
''' axes.
''' </summary>
Friend NotInheritable Class PlaneToPlaneFactory
    Friend Shared Function Create(source As Rhino.Geometry.Plane, target As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.PlaneToPlane(source, target)
    End Function
End Class
