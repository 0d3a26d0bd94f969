''' <summary>
''' TryGetArc and ReadArc both wrap Curve.TryGetArc and return True when the curve can be
''' represented as an arc, which goes into the ByRef argument; GetValue instead returns the stored
''' PointedToeArcMedial of a Last.
''' </summary>
Friend NotInheritable Class ArcReader
    Friend Shared Function TryGetArc(ByVal curve As Rhino.Geometry.Curve, ByRef arc As Rhino.Geometry.Arc) As Boolean
        Return curve.TryGetArc(arc)
    End Function
    Friend Shared Function ReadArc(ByVal curve As Rhino.Geometry.Curve, ByRef arc As Rhino.Geometry.Arc) As Boolean
        Return curve.TryGetArc(arc)
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Arc
        Return o.PointedToeArcMedial
    End Function
End Class
