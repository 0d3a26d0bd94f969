''' <summary>
''' Sweeps shape along rail with Brep.CreateFromSweep, using the document's absolute model tolerance
''' rather than a caller value.
''' </summary>
Friend NotInheritable Class SweepSurfaceFactory
    Friend Shared Function Create(doc As Rhino.RhinoDoc, rail As Rhino.Geometry.Curve, shape As Rhino.Geometry.Curve, closed As Boolean) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFromSweep(rail, shape, closed, doc.ModelAbsoluteTolerance)
    End Function
End Class
