''' <summary>
''' Places a curve onto Brep geometry. Both ProjectToBrep wrappers project along direction and
''' return every piece. The face overload pulls the curve onto one face with PullToBrepFace instead.
''' </summary>
Friend NotInheritable Class CurveProjector
    Friend Shared Function Project(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, direction As Rhino.Geometry.Vector3d, tolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.ProjectToBrep(curve, brep, direction, tolerance)
    End Function
    Friend Shared Function ProjectToBrep(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, direction As Rhino.Geometry.Vector3d, tolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.ProjectToBrep(curve, brep, direction, tolerance)
    End Function
    ''' <summary>
    ''' Pulling takes no direction. Each point moves to its closest spot on the face, so the result
    ''' can differ from a projection.
    ''' </summary>
    Friend Shared Function Project(curve As Rhino.Geometry.Curve, face As Rhino.Geometry.BrepFace, tolerance As Double) As Rhino.Geometry.Curve()
        Return curve.PullToBrepFace(face, tolerance)
    End Function
End Class
