''' <summary>
''' Gives indexed access to the events of a CurveIntersections result; all four methods return
''' events(index). Valid indexes run from 0 to Count - 1, and CurveIntersectionCounter reads the
''' count.
''' </summary>
Friend NotInheritable Class CurveIntersectionAccess
    Friend Shared Function GetEvent(events As Rhino.Geometry.Intersect.CurveIntersections, index As Integer) As Rhino.Geometry.Intersect.IntersectionEvent
        ' Example: with three events, index 2 returns the last event.
        Return events(index)
    End Function
    Friend Shared Function GetAt(events As Rhino.Geometry.Intersect.CurveIntersections, index As Integer) As Rhino.Geometry.Intersect.IntersectionEvent
        Return events(index)
    End Function
    Friend Shared Function GetItem(events As Rhino.Geometry.Intersect.CurveIntersections, index As Integer) As Rhino.Geometry.Intersect.IntersectionEvent
        Return events(index)
    End Function
    Friend Shared Function Invoke(events As Rhino.Geometry.Intersect.CurveIntersections, index As Integer) As Rhino.Geometry.Intersect.IntersectionEvent
        Return events(index)
    End Function
End Class
