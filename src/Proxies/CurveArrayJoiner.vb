''' <summary>
''' Joins curves with Curve.JoinCurves without an explicit tolerance, unlike CurveArrayFactory which
''' takes one; the three functions are identical and return an array of the joined curves.
''' </summary>
Friend NotInheritable Class CurveArrayJoiner
    Friend Shared Function JoinCurves(curves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves)
    End Function
    Friend Shared Function Join(curves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves)
    End Function
    Friend Shared Function uvh(curves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.JoinCurves(curves)
    End Function
End Class
