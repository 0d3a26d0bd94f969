''' <summary>
''' Returns a separate copy of a polyline, so edits to the copy leave the original intact.
''' </summary>
Friend NotInheritable Class PolylineDuplicator
    Friend Shared Function Duplicate(polyline As Rhino.Geometry.Polyline) As Rhino.Geometry.Polyline
        Return polyline.Duplicate()
    End Function
End Class
