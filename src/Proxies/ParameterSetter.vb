''' <summary>
''' All five functions forward to ChangeClosedCurveSeam(t), which moves a closed curve's seam to
''' parameter t, changing the curve in place, and returns whether this succeeded. Only
''' ChangeClosedCurveSeam takes a NurbsCurve; the others accept any Curve.
''' </summary>
Friend NotInheritable Class ParameterSetter
    Friend Shared Function Apply(curve As Rhino.Geometry.Curve, t As Double) As Boolean
        Return curve.ChangeClosedCurveSeam(t)
    End Function
    Friend Shared Function ChangeClosedCurveSeam(curve As Rhino.Geometry.NurbsCurve, t As Double) As Boolean
        Return curve.ChangeClosedCurveSeam(t)
    End Function
    Friend Shared Function SetParameter(curve As Rhino.Geometry.Curve, t As Double) As Boolean
        Return curve.ChangeClosedCurveSeam(t)
    End Function
    Friend Shared Function SetSeam(curve As Rhino.Geometry.Curve, t As Double) As Boolean
        Return curve.ChangeClosedCurveSeam(t)
    End Function
    Friend Shared Function ChangeSeam(curve As Rhino.Geometry.Curve, t As Double) As Boolean
        Return curve.ChangeClosedCurveSeam(t)
    End Function
End Class
