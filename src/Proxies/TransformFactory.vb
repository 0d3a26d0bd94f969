''' <summary>
''' Create and PlaneToPlane both return RhinoCommon's Transform.ChangeBasis from plane0 to plane1,
''' so the two names give identical transforms for the same planes.
''' </summary>
Friend NotInheritable Class TransformFactory2
    Friend Shared Function Create(plane0 As Rhino.Geometry.Plane, plane1 As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.ChangeBasis(plane0, plane1)
    End Function
    Friend Shared Function PlaneToPlane(plane0 As Rhino.Geometry.Plane, plane1 As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.ChangeBasis(plane0, plane1)
    End Function
End Class
''' <summary>
''' Wraps Transform.Translation, building a pure move along the motion vector.
''' </summary>
Friend NotInheritable Class TransformFactory
    Friend Shared Function Translation(motion As Rhino.Geometry.Vector3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Translation(motion)
    End Function
End Class
