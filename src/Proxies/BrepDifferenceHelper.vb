''' <summary>
''' Subtract forwards the document, brep, cutter and both flags unchanged to
''' BrepOperations.TrimBrepByBounds and returns its brep.
''' </summary>
Friend NotInheritable Class BrepDifferenceHelper
    Friend Shared Function Subtract(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, extend As Boolean, shortCurve As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.TrimBrepByBounds(doc, brep, cutter, extend, shortCurve)
    End Function
End Class
