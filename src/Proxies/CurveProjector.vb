Friend NotInheritable Class CurveProjector
    Friend Shared Function Project(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, direction As Rhino.Geometry.Vector3d, tolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.ProjectToBrep(curve, brep, direction, tolerance)
    End Function
    Friend Shared Function ProjectToBrep(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, direction As Rhino.Geometry.Vector3d, tolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.ProjectToBrep(curve, brep, direction, tolerance)
    End Function
End Class
