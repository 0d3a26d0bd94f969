''' <summary>
''' Calls the insert's DesignCurves with the document and lastBoundaryBrep, then returns its Boolean
''' result.
''' </summary>
Friend NotInheritable Class InsertCutter
    Friend Shared Function Cut(o As Insert, doc As Rhino.RhinoDoc, lastBoundaryBrep As Rhino.Geometry.Brep) As Boolean
        Return o.DesignCurves(doc, lastBoundaryBrep)
    End Function
End Class
