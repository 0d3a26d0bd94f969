Friend NotInheritable Class CurveOnSurfaceOffsetter
    Friend Shared Function Offset(ByVal curve As Rhino.Geometry.Curve, ByVal face As Rhino.Geometry.BrepFace, ByVal distance As Double) As Rhino.Geometry.Curve
        Return curve.OffsetOnSurface(face, distance, Rhino.RhinoDoc.ActiveDoc.ModelAbsoluteTolerance).FirstOrDefault()
    End Function
End Class
