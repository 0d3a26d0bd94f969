''' <summary>
''' All four methods return curve.TangentAt(t), the unit tangent at curve parameter t, whatever the
''' name suggests. Here t is a parameter in curve.Domain and not an arc length. For example, a
''' LineCurve from (0,0,0) to (10,0,0) has the domain 0 to 10, so t = 5 gives (1,0,0).
''' </summary>
Friend NotInheritable Class NumberConverter
    Friend Shared Function TangentAt(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Vector3d
        Return curve.TangentAt(t)
    End Function
    Friend Shared Function Convert(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Vector3d
        Return curve.TangentAt(t)
    End Function
    Friend Shared Function wvm(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Vector3d
        Return curve.TangentAt(t)
    End Function
    Friend Shared Function Evaluate(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Vector3d
        Return curve.TangentAt(t)
    End Function
End Class
