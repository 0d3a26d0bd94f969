Friend NotInheritable Class BooleanDifference
    ' The cutters taken from a solid at the document: BrepOperations.TrimBrepByBrepList.
    Friend Shared Function wmi(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, cutters As List(Of Rhino.Geometry.Brep), extend As Boolean, shortCurve As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.TrimBrepByBrepList(doc, brep, cutters, extend, shortCurve)
    End Function
End Class
