Friend NotInheritable Class CurveOnSurfaceOffsetter
    Friend Shared Function Offset(ByVal curve As Rhino.Geometry.Curve, ByVal face As Rhino.Geometry.BrepFace, ByVal distance As Double) As Rhino.Geometry.Curve
        Return curve.OffsetOnSurface(face, distance, Rhino.RhinoDoc.ActiveDoc.ModelAbsoluteTolerance).FirstOrDefault()
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it: offset on a surface, every piece.
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, surface As Rhino.Geometry.Surface, distance As Double, fittingTolerance As Double) As Rhino.Geometry.Curve()
        Return curve.OffsetOnSurface(surface, distance, fittingTolerance)
    End Function
End Class
