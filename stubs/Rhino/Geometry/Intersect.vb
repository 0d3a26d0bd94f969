' Stand-in for RhinoCommon's Rhino.Geometry.Intersect. Curve-plane, curve-curve and mesh-line
' intersections compute for real (from the curves' dense samples); intersections with breps and
' surfaces, mesh sections and projections to breps, which only the CAD system can do, return nothing.
Namespace Rhino.Geometry.Intersect

    <Serializable>
    Partial Public Class IntersectionEvent
        Public Property PointA As Point3d
        Public Property PointB As Point3d
        Public Property ParameterA As Double
        Public Property ParameterB As Double
        ''' <summary>
        ''' Each event here reports itself as a point and never as an overlap. RhinoCommon instead
        ''' reports IsOverlap for events where the two objects share a stretch.
        ''' </summary>
        Public ReadOnly Property IsPoint As Boolean
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property IsOverlap As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    <Serializable>
    Partial Public Class CurveIntersections
        Inherits ObjectModel.Collection(Of IntersectionEvent)
    End Class

    Partial Public NotInheritable Class Intersection
        ''' <summary>Where the curve crosses or touches the plane (sign changes of the distance, refined by bisection).</summary>
        Public Shared Function CurvePlane(curve As Curve, plane As Plane, tolerance As Double) As CurveIntersections
            Dim res As New CurveIntersections
            If curve Is Nothing Then Return res
            Dim ts() As Double = curve.SampleParameters()
            Dim dist As Func(Of Double, Double) = Function(t) plane.DistanceTo(curve.PointAt(t))
            For i As Integer = 0 To ts.Length - If(curve.IsClosed, 2, 1)
                Dim d0 As Double = dist(ts(i))
                Dim t As Double = Double.NaN
                ' A stretch of curve lying in the plane comes out here as separate point events at
                ' sample parameters that are more than tolerance apart. RhinoCommon reports such a
                ' stretch as one overlap event.
                If Math.Abs(d0) <= tolerance Then
                    t = ts(i)
                ElseIf i < ts.Length - 1 AndAlso Math.Sign(d0) <> Math.Sign(dist(ts(i + 1))) AndAlso Math.Abs(dist(ts(i + 1))) > tolerance Then
                    Dim a As Double = ts(i), b As Double = ts(i + 1)
                    For k As Integer = 0 To 60
                        Dim m As Double = (a + b) / 2
                        If Math.Sign(dist(m)) = Math.Sign(dist(a)) Then a = m Else b = m
                    Next
                    t = (a + b) / 2
                End If
                If Not Double.IsNaN(t) AndAlso (res.Count = 0 OrElse res(res.Count - 1).PointA.DistanceTo(curve.PointAt(t)) > tolerance) Then
                    Dim p As Point3d = curve.PointAt(t)
                    Dim u, v As Double
                    plane.ClosestParameter(p, u, v)
                    res.Add(New IntersectionEvent With {.PointA = p, .PointB = plane.ClosestPoint(p), .ParameterA = t, .ParameterB = u})
                End If
            Next
            Return res
        End Function
        ''' <summary>Points where the sampled curves come within tolerance of each other.</summary>
        Public Shared Function CurveCurve(curveA As Curve, curveB As Curve, tolerance As Double, overlapTolerance As Double) As CurveIntersections
            ' overlapTolerance is ignored, and coincident stretches give only scattered point
            ' events. RhinoCommon uses that tolerance to report overlap events.
            Dim res As New CurveIntersections
            If curveA Is Nothing OrElse curveB Is Nothing Then Return res
            Dim ta() As Double = curveA.SampleParameters(), tb() As Double = curveB.SampleParameters()
            Dim polyB As Polyline = curveB.Samples()
            Dim tol As Double = Math.Max(tolerance, GeoMath.ZeroTolerance)
            For i As Integer = 0 To ta.Length - 2
                Dim seg As New Line(curveA.PointAt(ta(i)), curveA.PointAt(ta(i + 1)))
                For j As Integer = 0 To polyB.Count - 2
                    Dim other As Line = polyB.SegmentAt(j)
                    Dim s, t As Double
                    If Not LineLine(seg, other, s, t) OrElse s < 0 OrElse s > 1 OrElse t < 0 OrElse t > 1 Then Continue For
                    Dim pA As Point3d = seg.PointAt(s), pB As Point3d = other.PointAt(t)
                    If pA.DistanceTo(pB) > tol Then Continue For
                    If res.Any(Function(e) e.PointA.DistanceTo(pA) <= tol) Then Continue For
                    res.Add(New IntersectionEvent With {.PointA = pA, .PointB = pB, .ParameterA = ta(i) + s * (ta(i + 1) - ta(i)), .ParameterB = tb(j) + t * (tb(j + 1) - tb(j))})
                Next
            Next
            Return res
        End Function
        ''' <summary>Closest parameters of two infinite lines; False when parallel.</summary>
        Public Shared Function LineLine(lineA As Line, lineB As Line, ByRef a As Double, ByRef b As Double) As Boolean
            Dim u As Vector3d = lineA.Direction, v As Vector3d = lineB.Direction, w As Vector3d = lineA.From - lineB.From
            Dim uu As Double = u * u, uv As Double = u * v, vv As Double = v * v, uw As Double = u * w, vw As Double = v * w
            Dim den As Double = uu * vv - uv * uv
            If Math.Abs(den) <= GeoMath.ZeroTolerance * uu * vv Then Return False
            a = (uv * vw - vv * uw) / den
            b = (uu * vw - uv * uw) / den
            Return True
        End Function
        ''' <summary>Where the line segment pierces the mesh's faces.</summary>
        Public Shared Function MeshLine(mesh As Mesh, line As Line, ByRef faceIds As Integer()) As Point3d()
            Dim pts As New List(Of Point3d), ids As New List(Of Integer)
            Dim d As Vector3d = line.Direction
            For Each tri As Integer() In mesh.Triangles()
                Dim p0 As Point3d = mesh.m_vertices(tri(0)), p1 As Point3d = mesh.m_vertices(tri(1)), p2 As Point3d = mesh.m_vertices(tri(2))
                Dim e1 As Vector3d = p1 - p0, e2 As Vector3d = p2 - p0
                Dim h As Vector3d = Vector3d.CrossProduct(d, e2)
                Dim a As Double = e1 * h
                If Math.Abs(a) < 1.0E-12 Then Continue For
                Dim s As Vector3d = line.From - p0
                Dim u As Double = (s * h) / a
                Dim q As Vector3d = Vector3d.CrossProduct(s, e1)
                Dim v As Double = (d * q) / a
                Dim t As Double = (e2 * q) / a
                If u < 0 OrElse v < 0 OrElse u + v > 1 OrElse t < 0 OrElse t > 1 OrElse (ids.Count > 0 AndAlso ids(ids.Count - 1) = tri(3)) Then Continue For
                pts.Add(line.PointAt(t)) : ids.Add(tri(3))
            Next
            faceIds = ids.ToArray()
            Return pts.ToArray()
        End Function
        Public Shared Function MeshLine(mesh As Mesh, line As Line) As Point3d()
            Dim ids() As Integer = Nothing
            Return MeshLine(mesh, line, ids)
        End Function
        Public Shared Function MeshPlane(mesh As Mesh, plane As Plane) As Polyline()
            ' This stub always gives Nothing. RhinoCommon gives Nothing only when there is no
            ' section and otherwise returns the section polylines.
            Return Nothing
        End Function
        Public Shared Function BrepPlane(brep As Brep, plane As Plane, tolerance As Double, ByRef intersectionCurves As Curve(), ByRef intersectionPoints As Point3d()) As Boolean
            intersectionCurves = New Curve() {} : intersectionPoints = New Point3d() {}
            Return False
        End Function
        Public Shared Function BrepBrep(brepA As Brep, brepB As Brep, tolerance As Double, ByRef intersectionCurves As Curve(), ByRef intersectionPoints As Point3d()) As Boolean
            intersectionCurves = New Curve() {} : intersectionPoints = New Point3d() {}
            Return False
        End Function
        Public Shared Function CurveBrep(curve As Curve, brep As Brep, tolerance As Double, ByRef overlapCurves As Curve(), ByRef intersectionPoints As Point3d()) As Boolean
            overlapCurves = New Curve() {} : intersectionPoints = New Point3d() {}
            Return False
        End Function
        Public Shared Function CurveSurface(curve As Curve, surface As Surface, tolerance As Double, overlapTolerance As Double) As CurveIntersections
            Return New CurveIntersections
        End Function
        Public Shared Function ProjectPointsToBreps(breps As IEnumerable(Of Brep), points As IEnumerable(Of Point3d), direction As Vector3d, tolerance As Double) As Point3d()
            Return New Point3d() {}
        End Function
    End Class

End Namespace
