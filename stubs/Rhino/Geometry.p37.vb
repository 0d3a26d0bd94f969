' Stand-in of the host's API (RhinoCommon): the curve and face splits and the tween curves that the
' bottom's body design (Bottom.8.vb) calls. Splitting by a surface takes the surface's brep; a
' face split and tween curves are modelling only the CAD system does and give nothing here.
Namespace Rhino.Geometry
    Partial Public Class Curve
        Public Function Split(cutter As Surface, tolerance As Double, Optional angleToleranceRadians As Double = GeoMath.DefaultAngleTolerance) As Curve()
            Return Split(Brep.CreateFromSurface(cutter), tolerance, angleToleranceRadians)
        End Function
        Public Shared Function CreateTweenCurves(curve0 As Curve, curve1 As Curve, numCurves As Integer) As Curve()
            Return New Curve() {}
        End Function
    End Class

    Partial Public Class BrepFace
        Public Function Split(curves As IEnumerable(Of Curve), tolerance As Double) As Brep
            Return Nothing
        End Function
    End Class
End Namespace
