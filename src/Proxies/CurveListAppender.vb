''' <summary>
''' Appends a NURBS curve to the end of the list.
''' </summary>
Friend NotInheritable Class CurveListAppender
    Friend Shared Sub Append(list As List(Of Rhino.Geometry.NurbsCurve), curve As Rhino.Geometry.NurbsCurve)
        list.Add(curve)
    End Sub
End Class
