Friend NotInheritable Class ArcReader
    Friend Shared Function TryGetArc(ByVal curve As Rhino.Geometry.Curve, ByRef arc As Rhino.Geometry.Arc) As Boolean
        Return curve.TryGetArc(arc)
    End Function
End Class
