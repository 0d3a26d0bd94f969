''' <summary>
''' Offsets the curve across the Brep face by distance, using the active document's absolute
''' tolerance, so a document must be open. Only the first resulting curve is returned; a null or
''' empty result makes the indexing throw.
''' </summary>
Friend NotInheritable Class SurfaceCurveOffsetter
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, face As Rhino.Geometry.BrepFace, distance As Double) As Rhino.Geometry.Curve
        Return curve.OffsetOnSurface(face, distance, Rhino.RhinoDoc.ActiveDoc.ModelAbsoluteTolerance)(0)
    End Function
End Class
