''' <summary>
''' Runs Insert.DesignCurves against the document and the boundary Brep and passes back its Boolean
''' result unchanged.
''' </summary>
Friend NotInheritable Class OffsetSplineRecalculator
    Friend Shared Function Recalculate(o As Insert, doc As Rhino.RhinoDoc, lastBoundaryBrep As Rhino.Geometry.Brep) As Boolean
        Return o.DesignCurves(doc, lastBoundaryBrep)
    End Function
End Class
