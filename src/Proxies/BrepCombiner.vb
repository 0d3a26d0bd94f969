''' <summary>
''' Two Combine overloads that share a name but not behaviour. Overload resolution on the argument
''' types picks one: two breps and a tolerance run RhinoCommon's boolean difference, while a
''' document plus flags go to BrepOperations.TrimBrepByBounds.
''' </summary>
Friend NotInheritable Class BrepCombiner
    ''' <summary>
    ''' Returns the whole difference array, which can hold several pieces, so callers choose from
    ''' it.
    ''' </summary>
    Friend Shared Function Combine(firstBrep As Rhino.Geometry.Brep, secondBrep As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(firstBrep, secondBrep, tolerance)
    End Function
    Friend Shared Function Combine(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, blocks As Rhino.Geometry.Brep, extend As Boolean, shortCurve As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.TrimBrepByBounds(doc, brep, blocks, extend, shortCurve)
    End Function
End Class
