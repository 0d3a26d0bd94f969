''' <summary>
''' Build, uph and Invoke are three names for one call: each forwards its start and end points,
''' start and end direction vectors and two Double values, in that order, to
''' BrepOperations.BuildNurbsCurve and returns the NurbsCurve it gives back. Callers may use any of
''' the three, since none changes, checks or reorders its arguments before passing them on.
''' </summary>
Friend NotInheritable Class InnerCurveBuilder
    Friend Shared Function Build(startPoint As Rhino.Geometry.Point3d, endPoint As Rhino.Geometry.Point3d, startDirection As Rhino.Geometry.Vector3d, endDirection As Rhino.Geometry.Vector3d, startWeight As Double, endWeight As Double) As Rhino.Geometry.NurbsCurve
        Return BrepOperations.BuildNurbsCurve(startPoint, endPoint, startDirection, endDirection, startWeight, endWeight)
    End Function
    Friend Shared Function uph(sp As Rhino.Geometry.Point3d, ep As Rhino.Geometry.Point3d, sv As Rhino.Geometry.Vector3d, ev As Rhino.Geometry.Vector3d, smag As Double, emag As Double) As Rhino.Geometry.NurbsCurve
        Return BrepOperations.BuildNurbsCurve(sp, ep, sv, ev, smag, emag)
    End Function
    Friend Shared Function Invoke(startPoint As Rhino.Geometry.Point3d, endPoint As Rhino.Geometry.Point3d, startDirection As Rhino.Geometry.Vector3d, endDirection As Rhino.Geometry.Vector3d, startWeight As Double, endWeight As Double) As Rhino.Geometry.NurbsCurve
        Return BrepOperations.BuildNurbsCurve(startPoint, endPoint, startDirection, endDirection, startWeight, endWeight)
    End Function
End Class
