''' <summary>
''' Asks Curve.TryGetArc whether the curve can be represented as an arc and passes back the ByRef
''' arc it fills.
''' </summary>
Friend NotInheritable Class ArcExtractor
    Friend Shared Function TryGetArc(curve As Rhino.Geometry.Curve, ByRef arc As Rhino.Geometry.Arc) As Boolean
        Return curve.TryGetArc(arc)
    End Function
End Class
