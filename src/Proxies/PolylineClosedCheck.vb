''' <summary>
''' Reports whether the polyline is closed, meaning its first and last points are identical.
''' </summary>
Friend NotInheritable Class PolylineClosedCheck
    Friend Shared Function IsClosed(polyline As Rhino.Geometry.Polyline) As Boolean
        Return polyline.IsClosed
    End Function
End Class
