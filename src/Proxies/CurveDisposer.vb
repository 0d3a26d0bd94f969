''' <summary>
''' Reverses a curve's direction in place with Curve.Reverse and returns whether that worked; all
''' six functions act identically and none disposes of anything. The old start becomes the new end,
''' so two calls restore the original direction.
''' </summary>
Friend NotInheritable Class CurveDisposer
    Friend Shared Function Process(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
    Friend Shared Function Reverse(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
    Friend Shared Function uvb(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
    Friend Shared Function Apply(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
    Friend Shared Function Handle(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
    Friend Shared Function Prepare(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.Reverse()
    End Function
End Class
