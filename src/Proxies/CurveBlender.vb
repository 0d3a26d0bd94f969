Friend NotInheritable Class CurveBlender
    Friend Shared Function CreateFillet(curve0 As Rhino.Geometry.Curve, curve1 As Rhino.Geometry.Curve, radius As Double, t0Base As Double, t1Base As Double) As Rhino.Geometry.Arc
        Return Rhino.Geometry.Curve.CreateFillet(curve0, curve1, radius, t0Base, t1Base)
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it: the curve between two curves at a ratio.
    Friend Shared Function Blend(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve, ratio As Double) As Rhino.Geometry.Curve
        Return BrepOperations.MorphCurves(curveA, curveB, ratio)
    End Function
End Class
