''' <summary>
''' Appends a curve to the end of the list.
''' </summary>
Friend NotInheritable Class CurveListAdder
    Friend Shared Sub Add(curves As List(Of Rhino.Geometry.Curve), curve As Rhino.Geometry.Curve)
        curves.Add(curve)
    End Sub
End Class
