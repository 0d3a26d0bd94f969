''' <summary>
''' Gets the curve array from FlattenLastModule.CreaseCurves for a SubD within a document.
''' </summary>
Friend NotInheritable Class CreaseCurveSource
    Friend Shared Function GetCurves(doc As Rhino.RhinoDoc, subd As Rhino.Geometry.SubD) As Rhino.Geometry.Curve()
        Return BrariRex.FlattenLastModule.CreaseCurves(doc, subd)
    End Function
End Class
