''' <summary>
''' Appends the NURBS curve to the end of the given list, so the list keeps the order in which
''' curves are added.
''' </summary>
Friend NotInheritable Class NurbsCurveListAdder
    Friend Shared Sub Add(curves As List(Of Rhino.Geometry.NurbsCurve), curve As Rhino.Geometry.NurbsCurve)
        curves.Add(curve)
    End Sub
End Class
