''' <summary>
''' Builds a Brep from two NURBS curves. All four arguments go unchanged to
''' BrepOperations.AddBrepFromCurves, and its result is returned.
''' </summary>
Friend NotInheritable Class CurveFitter
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc, firstCurve As Rhino.Geometry.NurbsCurve, secondCurve As Rhino.Geometry.NurbsCurve, closeSurface As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.AddBrepFromCurves(doc, firstCurve, secondCurve, closeSurface)
    End Function
End Class
