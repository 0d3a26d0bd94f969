' Stand-in for RhinoCommon's curve members that the rail-guide joint (CreateRailGuideJoint) and the
' vacuum form (VacuumFormModule.MergeCurves) call: splitting by a surface (as by the brep made of
' it), the tween curves without a tolerance, and joining with the choice to keep the directions
' (joined as without it).
Namespace Rhino.Geometry

    Partial Public Class Curve
        Public Function Split(cutter As Surface, tolerance As Double, Optional angleToleranceRadians As Double = GeoMath.DefaultAngleTolerance) As Curve()
            Return Split(Brep.CreateFromSurface(cutter), tolerance, angleToleranceRadians)
        End Function
        Public Shared Function CreateTweenCurves(curve0 As Curve, curve1 As Curve, numCurves As Integer) As Curve()
            Return CreateTweenCurves(curve0, curve1, numCurves, GeoMath.ZeroTolerance)
        End Function
        Public Shared Function JoinCurves(inputCurves As IEnumerable(Of Curve), joinTolerance As Double, preserveDirection As Boolean) As Curve()
            Return JoinCurves(inputCurves, joinTolerance)
        End Function
    End Class

End Namespace
