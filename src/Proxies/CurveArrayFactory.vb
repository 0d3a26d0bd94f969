''' <summary>
''' Joins curves end to end with Curve.JoinCurves using a caller-given tolerance and returns the
''' joined pieces as an array; the four functions behave identically. Segments A–B and B–C whose
''' shared ends lie within joinTolerance come back as one curve, while a gap wider than
''' joinTolerance leaves two.
''' </summary>
Friend NotInheritable Class CurveArrayFactory
    Friend Shared Function JoinCurves(curves As IEnumerable(Of Rhino.Geometry.Curve), joinTolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves, joinTolerance)
    End Function
    Friend Shared Function Join(curves As IEnumerable(Of Rhino.Geometry.Curve), joinTolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves, joinTolerance)
    End Function
    Friend Shared Function wfa(curves As IEnumerable(Of Rhino.Geometry.Curve), joinTolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves, joinTolerance)
    End Function
    Friend Shared Function Create(curves As IEnumerable(Of Rhino.Geometry.Curve), joinTolerance As Double) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves, joinTolerance)
    End Function
End Class
