''' <summary>
''' Returns how many intersection events a CurveIntersections result holds.
''' </summary>
Friend NotInheritable Class CurveIntersectionCounter
    Friend Shared Function Count(events As Rhino.Geometry.Intersect.CurveIntersections) As Integer
        Return events.Count
    End Function
End Class
