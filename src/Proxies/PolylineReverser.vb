''' <summary>
''' Reverses the point order in place; the Polyline object passed in is itself changed.
''' </summary>
Friend NotInheritable Class PolylineReverser
    Friend Shared Sub Reverse(polyline As Rhino.Geometry.Polyline)
        polyline.Reverse()
    End Sub
End Class
