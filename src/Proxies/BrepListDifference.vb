''' <summary>
''' Subtract forwards the document, brep, cutter list and both flags unchanged to
''' BrepOperations.TrimBrepByBrepList and returns its brep.
''' </summary>
Friend NotInheritable Class BrepListDifference
    Friend Shared Function Subtract(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, cutters As List(Of Rhino.Geometry.Brep), extend As Boolean, shortCurve As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.TrimBrepByBrepList(doc, brep, cutters, extend, shortCurve)
    End Function
End Class
