' Stand-in for RhinoCommon's curve and mesh members with end tangents, division points and single-precision vertices; they compute for real.
Namespace Rhino.Geometry

    Partial Public MustInherit Class Curve
        ''' <summary>A C1 cubic through every point whose first and last spans leave and reach along the given tangents.</summary>
        Public Shared Function CreateInterpolatedCurve(points As IEnumerable(Of Point3d), degree As Integer, knots As CurveKnotStyle, startTangent As Vector3d, endTangent As Vector3d) As Curve
            Dim p As List(Of Point3d) = points.ToList()
            ' Any degree of 2 or more yields a piecewise cubic with one span per pair of points,
            ' whereas RhinoCommon builds the curve in the degree given; other input takes the
            ' overload without tangents.
            If p.Count < 2 OrElse degree < 2 OrElse Not startTangent.Unitize() OrElse Not endTangent.Unitize() Then Return CreateInterpolatedCurve(p, degree, knots)
            Dim cv As New List(Of Point3d) From {p(0)}
            Dim kn As New List(Of Double) From {0, 0, 0}
            Dim t As Double = 0
            For i As Integer = 0 To p.Count - 2
                Dim prev As Point3d = p(Math.Max(0, i - 1)), nxt As Point3d = p(Math.Min(p.Count - 1, i + 2))
                Dim chord As Double = p(i).DistanceTo(p(i + 1))
                Dim h As Double = If(knots = CurveKnotStyle.Uniform, 1.0, Math.Max(chord, GeoMath.ZeroTolerance))
                Dim m0 As Vector3d = If(i = 0, startTangent * chord, (p(i + 1) - prev) / 2)
                Dim m1 As Vector3d = If(i = p.Count - 2, endTangent * chord, (nxt - p(i)) / 2)
                cv.Add(p(i) + m0 / 3) : cv.Add(p(i + 1) - m1 / 3) : cv.Add(p(i + 1))
                t += h
                kn.AddRange({t, t, t})
            Next
            Return New NurbsCurve(3, cv, kn)
        End Function

        Public Function DivideByLength(segmentLength As Double, includeEnds As Boolean, ByRef points As Point3d()) As Double()
            Dim ts As Double() = DivideByLength(segmentLength, includeEnds)
            points = If(ts Is Nothing, Nothing, ts.Select(Function(x) PointAt(x)).ToArray())
            Return ts
        End Function
    End Class

End Namespace

Namespace Rhino.Geometry.Collections

    Partial Public Class MeshVertexList
        Public Function SetVertex(index As Integer, x As Single, y As Single, z As Single) As Boolean
            Return SetVertex(index, New Point3d(x, y, z))
        End Function
    End Class

End Namespace
