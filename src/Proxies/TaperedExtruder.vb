''' <summary>
''' Passes every argument straight to Brep.CreateFromTaperedExtrude. Both the draft angle and the
''' angle tolerance are in radians, so a 2 degree draft is about 0.0349. Callers receive Rhino's
''' result array directly.
''' </summary>
Friend NotInheritable Class TaperedExtruder
    Friend Shared Function Create(curve As Rhino.Geometry.Curve, distance As Double, direction As Rhino.Geometry.Vector3d, basePoint As Rhino.Geometry.Point3d, draftAngleRadians As Double, cornerType As Rhino.Geometry.ExtrudeCornerType, tolerance As Double, angleToleranceRadians As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFromTaperedExtrude(curve, distance, direction, basePoint, draftAngleRadians, cornerType, tolerance, angleToleranceRadians)
    End Function
End Class
