''' <summary>
''' Passes the document, both breps and the two flags unchanged to
''' BrariRex.MakeOrthoticModule.DifferenceBreps and returns the single brep it gives.
''' </summary>
Friend NotInheritable Class BrepCutter
    Friend Shared Function Cut(doc As Rhino.RhinoDoc, a As Rhino.Geometry.Brep, b As Rhino.Geometry.Brep, manifoldOnly As Boolean, keepFirstWhenEmpty As Boolean) As Rhino.Geometry.Brep
        Return BrariRex.MakeOrthoticModule.DifferenceBreps(doc, a, b, manifoldOnly, keepFirstWhenEmpty)
    End Function
End Class
