''' <summary>
''' Builds numCurves in-between curves that blend curve0 into curve1 using RhinoCommon's tween; for
''' example, 3 gives three intermediate curves.
''' </summary>
Friend NotInheritable Class TweenCurveFactory
    Friend Shared Function Create(curve0 As Rhino.Geometry.Curve, curve1 As Rhino.Geometry.Curve, numCurves As Integer) As Rhino.Geometry.Curve()
        Return Rhino.Geometry.Curve.CreateTweenCurves(curve0, curve1, numCurves)
    End Function
End Class
