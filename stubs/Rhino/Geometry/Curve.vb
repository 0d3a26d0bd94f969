' Stand-in for RhinoCommon's curves. Points, lengths, closest points, divisions, tangents, joins and
' transforms compute for real (exact for lines and polylines, from dense samples otherwise); offsets and
' curve booleans, which only the CAD system can do, return Nothing.
Namespace Rhino.Geometry

    Public Enum CurveEnd
        None = 0
        Start = 1
        [End] = 2
        Both = 3
    End Enum

    Public Enum CurveKnotStyle
        Uniform = 0
        Chord = 1
        ChordSquareRoot = 2
        UniformPeriodic = 3
        ChordPeriodic = 4
        ChordSquareRootPeriodic = 5
    End Enum

    Public Enum CurveOffsetCornerStyle
        None = 0
        Sharp = 1
        Round = 2
        Smooth = 3
        Chamfer = 4
    End Enum

    Public Enum CurveExtensionStyle
        Line = 0
        Arc = 1
        Smooth = 2
    End Enum

    Public Enum CurveOrientation
        Undefined = 0
        Clockwise = -1
        CounterClockwise = 1
    End Enum

    <Serializable>
    Partial Public MustInherit Class Curve
        Inherits GeometryBase

        Public MustOverride Property Domain As Interval
        Public MustOverride Function PointAt(t As Double) As Point3d
        ''' <summary>Turns the direction; the domain becomes (-T1, -T0).</summary>
        Public MustOverride Function Reverse() As Boolean

        ''' <summary>Parameters at which the curve is sampled for lengths and closest points.</summary>
        Friend Overridable Function SampleParameters() As Double()
            Dim d As Interval = Domain
            Return Enumerable.Range(0, 257).Select(Function(i) d.ParameterAt(i / 256.0)).ToArray()
        End Function
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return SampleParameters().Select(Function(t) PointAt(t))
        End Function
        Friend Function Samples() As Polyline
            Return New Polyline(BoundingPoints())
        End Function

        Public ReadOnly Property PointAtStart As Point3d
            Get
                Return PointAt(Domain.T0)
            End Get
        End Property
        Public ReadOnly Property PointAtEnd As Point3d
            Get
                Return PointAt(Domain.T1)
            End Get
        End Property
        Public Overridable ReadOnly Property IsClosed As Boolean
            Get
                Return PointAtStart.DistanceTo(PointAtEnd) <= GeoMath.ZeroTolerance AndAlso PointAtStart.DistanceTo(PointAt(Domain.Mid)) > 0
            End Get
        End Property
        ''' <summary>
        ''' Curves that do not override this, ArcCurve and PolyCurve among them, report 3 here,
        ''' unlike RhinoCommon, where an arc curve has degree 2 and a poly-curve takes its segments'
        ''' degree; so TryGetPolyline fails on a PolyCurve made only of straight pieces.
        ''' </summary>
        Public Overridable ReadOnly Property Degree As Integer
            Get
                Return 3
            End Get
        End Property
        Public Function TangentAt(t As Double) As Vector3d
            Dim d As Interval = Domain
            Dim h As Double = Math.Abs(d.Length) * 0.000001
            Dim a As Double = Math.Max(d.Min, t - h), b As Double = Math.Min(d.Max, t + h)
            Dim v As Vector3d = PointAt(b) - PointAt(a)
            v.Unitize()
            Return v
        End Function
        Public ReadOnly Property TangentAtStart As Vector3d
            Get
                Return TangentAt(Domain.T0)
            End Get
        End Property
        Public ReadOnly Property TangentAtEnd As Vector3d
            Get
                Return TangentAt(Domain.T1)
            End Get
        End Property
        Public Function GetLength() As Double
            Return Samples().Length
        End Function
        Public Function GetLength(subdomain As Interval) As Double
            Dim t() As Double = SampleParameters()
            Dim pts As New Polyline From {PointAt(subdomain.Min)}
            pts.AddRange(t.Where(Function(s) s > subdomain.Min AndAlso s < subdomain.Max).Select(Function(s) PointAt(s)))
            pts.Add(PointAt(subdomain.Max))
            Return pts.Length
        End Function
        ''' <summary>Maps a sample-polyline parameter (index plus fraction) back to the curve's parameter.</summary>
        Private Function SampleToCurve(t() As Double, s As Double) As Double
            Dim i As Integer = CInt(Math.Max(0, Math.Min(t.Length - 2, Math.Floor(s))))
            Return t(i) + (s - i) * (t(i + 1) - t(i))
        End Function
        Public Function ClosestPoint(testPoint As Point3d, ByRef t As Double) As Boolean
            Dim ts() As Double = SampleParameters()
            t = SampleToCurve(ts, Samples().ClosestParameter(testPoint))
            Return True
        End Function
        Public Function ClosestPoint(testPoint As Point3d, ByRef t As Double, maximumDistance As Double) As Boolean
            ClosestPoint(testPoint, t)
            Return maximumDistance <= 0 OrElse PointAt(t).DistanceTo(testPoint) <= maximumDistance
        End Function
        Public Function ClosestPoints(otherCurve As Curve, ByRef pointOnThisCurve As Point3d, ByRef pointOnOtherCurve As Point3d) As Boolean
            Dim best As Double = Double.MaxValue
            Dim other As Polyline = otherCurve.Samples()
            For Each p As Point3d In Samples()
                Dim q As Point3d = other.ClosestPoint(p)
                If p.DistanceTo(q) < best Then best = p.DistanceTo(q) : pointOnThisCurve = p : pointOnOtherCurve = q
            Next
            Dim t As Double
            ClosestPoint(pointOnOtherCurve, t)
            pointOnThisCurve = PointAt(t)
            otherCurve.ClosestPoint(pointOnThisCurve, t)
            pointOnOtherCurve = otherCurve.PointAt(t)
            Return True
        End Function
        ''' <summary>Parameter at arc length segmentLength from the start.</summary>
        Public Function LengthParameter(segmentLength As Double, ByRef t As Double) As Boolean
            Dim ts() As Double = SampleParameters()
            Dim acc As Double = 0
            If segmentLength < 0 Then t = Domain.T0 : Return False
            For i As Integer = 1 To ts.Length - 1
                Dim l As Double = PointAt(ts(i - 1)).DistanceTo(PointAt(ts(i)))
                If acc + l >= segmentLength Then
                    t = If(l = 0, ts(i - 1), ts(i - 1) + (segmentLength - acc) / l * (ts(i) - ts(i - 1)))
                    Return True
                End If
                acc += l
            Next
            t = Domain.T1
            Return segmentLength <= acc + GeoMath.ZeroTolerance
        End Function
        Public Function PointAtLength(length As Double) As Point3d
            Dim t As Double
            Return If(LengthParameter(length, t), PointAt(t), Point3d.Unset)
        End Function
        ''' <summary>Parameters of segmentCount equal-length pieces.</summary>
        Public Function DivideByCount(segmentCount As Integer, includeEnds As Boolean) As Double()
            If segmentCount < 1 Then Return Nothing
            Dim len As Double = GetLength()
            Dim res As New List(Of Double)
            Dim last As Integer = If(IsClosed, segmentCount - 1, segmentCount)
            For i As Integer = If(includeEnds, 0, 1) To If(includeEnds, last, segmentCount - 1)
                Dim t As Double
                LengthParameter(len * i / segmentCount, t)
                res.Add(t)
            Next
            Return res.ToArray()
        End Function
        Public Function DivideByCount(segmentCount As Integer, includeEnds As Boolean, ByRef points As Point3d()) As Double()
            Dim t() As Double = DivideByCount(segmentCount, includeEnds)
            points = If(t Is Nothing, Nothing, t.Select(Function(s) PointAt(s)).ToArray())
            Return t
        End Function
        Public Function DivideByLength(segmentLength As Double, includeEnds As Boolean) As Double()
            If segmentLength <= 0 Then Return Nothing
            Dim n As Integer = CInt(Math.Floor(GetLength() / segmentLength))
            Dim res As New List(Of Double)
            For i As Integer = If(includeEnds, 0, 1) To n
                Dim t As Double
                LengthParameter(i * segmentLength, t)
                res.Add(t)
            Next
            Return res.ToArray()
        End Function
        ''' <summary>True when the curve lies on the arc through its start, middle and end within tolerance.</summary>
        Public Function TryGetArc(ByRef arc As Arc, Optional tolerance As Double = 0.000000001) As Boolean
            Dim a As New Arc(PointAtStart, PointAt(Domain.Mid), PointAtEnd)
            If IsClosed Then
                Dim c As New Circle(PointAtStart, PointAt(Domain.ParameterAt(1 / 3.0)), PointAt(Domain.ParameterAt(2 / 3.0)))
                a = New Arc(c, 2 * Math.PI)
            End If
            If Not a.IsValid Then Return False
            Dim ts() As Double = SampleParameters()
            For i As Integer = 0 To ts.Length - 1
                For Each t As Double In {ts(i), If(i > 0, (ts(i - 1) + ts(i)) / 2, ts(i))}
                    If Math.Abs(PointAt(t).DistanceTo(a.Center) - a.Radius) > Math.Max(tolerance, 0.000001 * a.Radius) Then Return False
                Next
            Next
            arc = a
            Return True
        End Function
        ''' <summary>Closes an open curve whose ends lie within tolerance (0: any gap) by moving its end to its start.</summary>
        Public Overridable Function MakeClosed(tolerance As Double) As Boolean
            Return IsClosed
        End Function
        ''' <summary>True for curves made of straight segments; polyline gets their corners.</summary>
        Public Function TryGetPolyline(ByRef polyline As Polyline) As Boolean
            If Degree <> 1 Then Return False
            polyline = Samples()
            Return True
        End Function
        ''' <summary>Moves the start of a closed curve to parameter t (curved kinds become their samples).</summary>
        Public Overridable Function ChangeClosedCurveSeam(t As Double) As Boolean
            Return False
        End Function
        Friend Function SeamPoints(t As Double) As Polyline
            If Not IsClosed Then Return Nothing
            Dim d As Interval = Domain
            Dim a As Curve = Trim(t, d.Max), b As Curve = Trim(d.Min, t)
            Dim pts As New Polyline
            If a IsNot Nothing Then pts.AddRange(a.Samples())
            If b IsNot Nothing Then pts.AddRange(b.Samples().Skip(If(pts.Count > 0, 1, 0)))
            Return pts
        End Function
        Public Function DuplicateCurve() As Curve
            Return DirectCast(Duplicate(), Curve)
        End Function
        ''' <summary>A clamped curve of the given degree on pointCount points spread evenly along this one.</summary>
        Public Function Rebuild(pointCount As Integer, degree As Integer, preserveTangents As Boolean) As NurbsCurve
            Dim pts() As Point3d = Nothing
            If pointCount < 2 OrElse DivideByCount(pointCount - 1, True, pts) Is Nothing Then Return Nothing
            If IsClosed Then pts = pts.Concat({pts(0)}).ToArray()
            Return New NurbsCurve(degree, pts) With {.Domain = Domain}
        End Function
        ''' <summary>The curve as a NURBS curve through its samples (exact for lines and polylines).</summary>
        Public Overridable Function ToNurbsCurve() As NurbsCurve
            Return New NurbsCurve(1, Samples(), SampleParameters())
        End Function
        ''' <summary>The part between t0 and t1, keeping the parameters (through the samples for curved kinds); a decreasing interval: the part across the seam of a closed curve, none of an open one.</summary>
        Public Overridable Function Trim(t0 As Double, t1 As Double) As Curve
            If t0 = t1 Then Return Nothing
            Dim d As Interval = Domain
            If t0 > t1 Then Return If(IsClosed, JoinCurves({Trim(Math.Min(t0, d.Max), d.Max), Trim(d.Min, Math.Max(t1, d.Min))}).FirstOrDefault(), Nothing)
            Dim a As Double = t0, b As Double = t1
            Dim ts As New List(Of Double) From {a}
            ts.AddRange(SampleParameters().Where(Function(s) s > a AndAlso s < b))
            ts.Add(b)
            Return New NurbsCurve(1, ts.Select(Function(s) PointAt(s)), ts)
        End Function
        Public Function Trim(domain As Interval) As Curve
            Return Trim(domain.T0, domain.T1)
        End Function
        ''' <summary>Shortens the curve by length (along the curve) at the given end(s); None cuts nothing.</summary>
        Public Function Trim(side As CurveEnd, length As Double) As Curve
            Dim t0 As Double = Domain.T0, t1 As Double = Domain.T1
            If (side = CurveEnd.Start OrElse side = CurveEnd.Both) AndAlso Not LengthParameter(length, t0) Then Return Nothing
            If (side = CurveEnd.End OrElse side = CurveEnd.Both) AndAlso Not LengthParameter(GetLength() - length, t1) Then Return Nothing
            Return If(t0 < t1, Trim(t0, t1), Nothing)
        End Function
        Public Function Split(t As Double) As Curve()
            Dim d As Interval = Domain
            If t <= d.Min OrElse t >= d.Max Then Return Nothing
            Return New Curve() {Trim(d.Min, t), Trim(t, d.Max)}
        End Function
        ''' <summary>Splits where the curve crosses the cutter's plane faces; cutters of other kinds need the CAD system and split nothing.</summary>
        Public Function Split(cutter As Brep, tolerance As Double, Optional angleToleranceRadians As Double = GeoMath.DefaultAngleTolerance) As Curve()
            Dim ts As New List(Of Double)
            For Each f As BrepFace In cutter.m_faces
                Dim ps As PlaneSurface = TryCast(f.m_srf, PlaneSurface)
                If ps Is Nothing Then Continue For
                For Each e As Intersect.IntersectionEvent In Intersect.Intersection.CurvePlane(Me, ps.m_plane, tolerance)
                    Dim u, v As Double
                    ps.m_plane.ClosestParameter(e.PointA, u, v)
                    If ps.Domain(0).Min - tolerance <= u AndAlso u <= ps.Domain(0).Max + tolerance AndAlso ps.Domain(1).Min - tolerance <= v AndAlso v <= ps.Domain(1).Max + tolerance Then ts.Add(e.ParameterA)
                Next
            Next
            Dim parts() As Curve = Split(ts)
            Return If(parts.Length > 1, parts, New Curve() {})
        End Function
        Public Function Split(t As IEnumerable(Of Double)) As Curve()
            Dim d As Interval = Domain
            Dim cuts As List(Of Double) = t.Where(Function(s) s > d.Min AndAlso s < d.Max).Distinct().OrderBy(Function(s) s).ToList()
            cuts.Insert(0, d.Min) : cuts.Add(d.Max)
            Return Enumerable.Range(0, cuts.Count - 1).Select(Function(i) Trim(cuts(i), cuts(i + 1))).ToArray()
        End Function
        ''' <summary>Extends the ends along their tangents (as straight lines).</summary>
        Public Function Extend(side As CurveEnd, length As Double, style As CurveExtensionStyle) As Curve
            Dim pts As Polyline = Samples()
            If side = CurveEnd.Start OrElse side = CurveEnd.Both Then pts.Insert(0, PointAtStart - TangentAtStart * length)
            If side = CurveEnd.End OrElse side = CurveEnd.Both Then pts.Add(PointAtEnd + TangentAtEnd * length)
            Return New NurbsCurve(1, pts)
        End Function
        ''' <summary>Offsets need the CAD system: none here.</summary>
        Public Function Offset(plane As Plane, distance As Double, tolerance As Double, cornerStyle As CurveOffsetCornerStyle) As Curve()
            Return Nothing
        End Function
        Public Function Offset(directionPoint As Point3d, normal As Vector3d, distance As Double, tolerance As Double, cornerStyle As CurveOffsetCornerStyle) As Curve()
            Return Nothing
        End Function
        ''' <summary>Orientation of a closed planar curve seen from the plane's normal (shoelace sign).</summary>
        Public Function ClosedCurveOrientation(plane As Plane) As CurveOrientation
            If Not IsClosed Then Return CurveOrientation.Undefined
            Dim a As Double = 0
            Dim pts As Polyline = Samples()
            For i As Integer = 1 To pts.Count - 1
                Dim p As Point3d, q As Point3d
                plane.RemapToPlaneSpace(pts(i - 1), p)
                plane.RemapToPlaneSpace(pts(i), q)
                a += p.X * q.Y - q.X * p.Y
            Next
            Return If(a > 0, CurveOrientation.CounterClockwise, If(a < 0, CurveOrientation.Clockwise, CurveOrientation.Undefined))
        End Function
        Public Function ClosedCurveOrientation() As CurveOrientation
            Return ClosedCurveOrientation(Plane.WorldXY)
        End Function
        Public Function ClosedCurveOrientation(upDirection As Vector3d) As CurveOrientation
            Return ClosedCurveOrientation(New Plane(Point3d.Origin, upDirection))
        End Function

        Public Shared Function CreateControlPointCurve(points As IEnumerable(Of Point3d), Optional degree As Integer = 3) As Curve
            Return NurbsCurve.Create(False, degree, points)
        End Function
        ''' <summary>The arc of radius tangent to both curves' tangent lines at t0Base and t1Base, on the side of the base points.</summary>
        Public Shared Function CreateFillet(curve0 As Curve, curve1 As Curve, radius As Double, t0Base As Double, t1Base As Double) As Arc
            Dim p0 As Point3d = curve0.PointAt(t0Base), p1 As Point3d = curve1.PointAt(t1Base)
            Dim l0 As New Line(p0, curve0.TangentAt(t0Base)), l1 As New Line(p1, curve1.TangentAt(t1Base))
            Dim a, b As Double
            If Not Intersect.Intersection.LineLine(l0, l1, a, b) Then Return New Arc()
            Dim x As Point3d = l0.PointAt(a)
            Dim u0 As Vector3d = p0 - x, u1 As Vector3d = p1 - x
            If Not u0.Unitize() OrElse Not u1.Unitize() Then Return New Arc()
            Dim half As Double = Vector3d.VectorAngle(u0, u1) / 2
            If half <= 0 OrElse half >= Math.PI / 2 Then Return New Arc()
            Dim d As Double = radius / Math.Tan(half)
            Return New Arc(x + u0 * d, -u0, x + u1 * d)
        End Function
        Public Shared Function CreateInterpolatedCurve(points As IEnumerable(Of Point3d), degree As Integer) As Curve
            Return CreateInterpolatedCurve(points, degree, CurveKnotStyle.Uniform)
        End Function
        ''' <summary>A C1 cubic through every point (Catmull-Rom tangents); degree 1 gives the polyline.</summary>
        Public Shared Function CreateInterpolatedCurve(points As IEnumerable(Of Point3d), degree As Integer, knots As CurveKnotStyle) As Curve
            Dim p As List(Of Point3d) = points.ToList()
            If p.Count < 2 Then Return Nothing
            If degree < 2 OrElse p.Count = 2 Then Return New NurbsCurve(1, p)
            Dim cv As New List(Of Point3d) From {p(0)}
            Dim kn As New List(Of Double) From {0, 0, 0}
            Dim t As Double = 0
            For i As Integer = 0 To p.Count - 2
                Dim prev As Point3d = p(Math.Max(0, i - 1)), nxt As Point3d = p(Math.Min(p.Count - 1, i + 2))
                Dim h As Double = If(knots = CurveKnotStyle.Uniform, 1.0, Math.Max(p(i).DistanceTo(p(i + 1)), GeoMath.ZeroTolerance))
                Dim m0 As Vector3d = (p(i + 1) - prev) / If(i = 0, 1, 2)
                Dim m1 As Vector3d = (nxt - p(i)) / If(i = p.Count - 2, 1, 2)
                cv.Add(p(i) + m0 / 3) : cv.Add(p(i + 1) - m1 / 3) : cv.Add(p(i + 1))
                t += h
                kn.AddRange({t, t, t})
            Next
            Return New NurbsCurve(3, cv, kn)
        End Function
        Public Shared Function ProjectToPlane(curve As Curve, plane As Plane) As Curve
            Dim c As Curve = curve.DuplicateCurve()
            c.Transform(Geometry.Transform.PlanarProjection(plane))
            Return c
        End Function
        ''' <summary>Joins curves whose ends meet within tolerance into poly-curves.</summary>
        Public Shared Function JoinCurves(inputCurves As IEnumerable(Of Curve), joinTolerance As Double) As Curve()
            Dim pool As List(Of Curve) = inputCurves.Where(Function(c) c IsNot Nothing).Select(Function(c) c.DuplicateCurve()).ToList()
            Dim tol As Double = Math.Max(joinTolerance, GeoMath.ZeroTolerance)
            Dim res As New List(Of Curve)
            Do While pool.Count > 0
                Dim chain As New List(Of Curve) From {pool(0)}
                pool.RemoveAt(0)
                Dim grown As Boolean = True
                Do While grown AndAlso Not chain(0).PointAtStart.DistanceTo(chain(chain.Count - 1).PointAtEnd) <= tol
                    grown = False
                    For i As Integer = 0 To pool.Count - 1
                        Dim c As Curve = pool(i), e As Point3d = chain(chain.Count - 1).PointAtEnd, s As Point3d = chain(0).PointAtStart
                        If c.PointAtStart.DistanceTo(e) <= tol Then
                            chain.Add(c)
                        ElseIf c.PointAtEnd.DistanceTo(e) <= tol Then
                            c.Reverse() : chain.Add(c)
                        ElseIf c.PointAtEnd.DistanceTo(s) <= tol Then
                            chain.Insert(0, c)
                        ElseIf c.PointAtStart.DistanceTo(s) <= tol Then
                            c.Reverse() : chain.Insert(0, c)
                        Else
                            Continue For
                        End If
                        pool.RemoveAt(i) : grown = True
                        Exit For
                    Next
                Loop
                If chain.Count = 1 Then res.Add(chain(0)) Else res.Add(New PolyCurve(chain))
            Loop
            Return res.ToArray()
        End Function
        Public Shared Function JoinCurves(inputCurves As IEnumerable(Of Curve)) As Curve()
            Return JoinCurves(inputCurves, 0)
        End Function
    End Class

    <Serializable>
    Partial Public Class LineCurve
        Inherits Curve
        Public Property Line As Line
        Private m_domain As Interval
        Public Sub New(line As Line)
            Me.Line = line : m_domain = New Interval(0, line.Length)
        End Sub
        Public Sub New(from As Point3d, [to] As Point3d)
            Me.New(New Line(from, [to]))
        End Sub
        Public Overrides Property Domain As Interval
            Get
                Return m_domain
            End Get
            Set(value As Interval)
                m_domain = value
            End Set
        End Property
        Public Overrides ReadOnly Property Degree As Integer
            Get
                Return 1
            End Get
        End Property
        Friend Overrides Function SampleParameters() As Double()
            Return {Domain.T0, Domain.T1}
        End Function
        Public Overrides Function PointAt(t As Double) As Point3d
            Return Line.PointAt(Domain.NormalizedParameterAt(t))
        End Function
        Public Overrides Function Reverse() As Boolean
            Dim l As Line = Line
            l.Flip()
            Line = l : m_domain = New Interval(-m_domain.T1, -m_domain.T0)
            Return True
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Dim l As Line = Line
            l.Transform(xform)
            Line = l
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            Line = New Line(f(Line.From), f(Line.To))
            Return True
        End Function
    End Class

    <Serializable>
    Partial Public Class PolylineCurve
        Inherits Curve
        Private m_points As Polyline
        Private m_domain As Interval
        Public Sub New(points As IEnumerable(Of Point3d))
            m_points = New Polyline(points) : m_domain = New Interval(0, Math.Max(1, m_points.Count - 1))
        End Sub
        Public Overrides Property Domain As Interval
            Get
                Return m_domain
            End Get
            Set(value As Interval)
                m_domain = value
            End Set
        End Property
        Public Overrides ReadOnly Property Degree As Integer
            Get
                Return 1
            End Get
        End Property
        Public Function Point(index As Integer) As Point3d
            Return m_points(index)
        End Function
        Public Function ToPolyline() As Polyline
            Return m_points.Duplicate()
        End Function
        Friend Overrides Function SampleParameters() As Double()
            Return Enumerable.Range(0, m_points.Count).Select(Function(i) m_domain.ParameterAt(i / Math.Max(1, m_points.Count - 1))).ToArray()
        End Function
        Public Overrides Function PointAt(t As Double) As Point3d
            Return m_points.PointAt(m_domain.NormalizedParameterAt(t) * (m_points.Count - 1))
        End Function
        Public Overrides Function Reverse() As Boolean
            m_points.Reverse() : m_domain = New Interval(-m_domain.T1, -m_domain.T0)
            Return True
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Return m_points.Transform(xform)
        End Function
        Public Overrides Function ChangeClosedCurveSeam(t As Double) As Boolean
            Dim pts As Polyline = SeamPoints(t)
            If pts Is Nothing Then Return False
            m_points = pts : m_domain = New Interval(t, t + m_domain.Length)
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            For i As Integer = 0 To m_points.Count - 1
                m_points(i) = f(m_points(i))
            Next
            Return True
        End Function
    End Class

    <Serializable>
    Partial Public Class ArcCurve
        Inherits Curve
        Public Property Arc As Arc
        Public Sub New(arc As Arc)
            Me.Arc = arc
        End Sub
        Public Sub New(circle As Circle)
            Me.New(New Arc(circle, 2 * Math.PI))
        End Sub
        Public ReadOnly Property Radius As Double
            Get
                Return Arc.Radius
            End Get
        End Property
        Public Overrides Property Domain As Interval
            Get
                Return Arc.AngleDomain
            End Get
            Set(value As Interval)
                Dim a As Arc = Arc
                a.AngleDomain = value
                Arc = a
            End Set
        End Property
        Public Overrides Function PointAt(t As Double) As Point3d
            Return Arc.PointAt(t)
        End Function
        Public Overrides Function Reverse() As Boolean
            Dim a As Arc = Arc
            a.Reverse()
            Arc = a
            Return True
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Dim a As Arc = Arc
            Dim ok As Boolean = a.Transform(xform)
            Arc = a
            Return ok
        End Function
        Public Overrides Function ToNurbsCurve() As NurbsCurve
            Return NurbsCurve.FromArc(Arc)
        End Function
    End Class

    ''' <summary>Curves joined end to end; its domain is the sum of theirs.</summary>
    <Serializable>
    Partial Public Class PolyCurve
        Inherits Curve
        Private m_segments As New List(Of Curve)
        Public Sub New()
        End Sub
        Friend Sub New(segments As IEnumerable(Of Curve))
            m_segments.AddRange(segments)
        End Sub
        Public ReadOnly Property SegmentCount As Integer
            Get
                Return m_segments.Count
            End Get
        End Property
        Public Function Append(curve As Curve) As Boolean
            If curve Is Nothing Then Return False
            m_segments.Add(curve.DuplicateCurve())
            Return True
        End Function
        ''' <summary>
        ''' The setter does nothing, so the domain always runs from 0 to the sum of the segment
        ''' domain lengths, unlike RhinoCommon, where setting a poly-curve's domain reparameterizes
        ''' it.
        ''' </summary>
        Public Overrides Property Domain As Interval
            Get
                Return New Interval(0, m_segments.Sum(Function(c) Math.Abs(c.Domain.Length)))
            End Get
            Set(value As Interval)
            End Set
        End Property
        Private Function Locate(t As Double, ByRef segT As Double) As Curve
            Dim acc As Double = 0
            For Each c As Curve In m_segments
                Dim l As Double = Math.Abs(c.Domain.Length)
                If t <= acc + l OrElse c Is m_segments(m_segments.Count - 1) Then
                    segT = c.Domain.T0 + (t - acc)
                    Return c
                End If
                acc += l
            Next
            Return Nothing
        End Function
        Friend Overrides Function SampleParameters() As Double()
            Dim res As New List(Of Double), acc As Double = 0
            For Each c As Curve In m_segments
                Dim a As Double = acc, t0 As Double = c.Domain.T0
                res.AddRange(c.SampleParameters().Select(Function(s) a + s - t0))
                acc += Math.Abs(c.Domain.Length)
            Next
            Return res.ToArray()
        End Function
        Public Overrides Function PointAt(t As Double) As Point3d
            Dim s As Double
            Dim c As Curve = Locate(t, s)
            Return If(c Is Nothing, Point3d.Unset, c.PointAt(s))
        End Function
        Public Overrides Function Reverse() As Boolean
            m_segments.Reverse()
            For Each c As Curve In m_segments
                c.Reverse()
            Next
            Return True
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            For Each c As Curve In m_segments
                c.Transform(xform)
            Next
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            Return m_segments.All(Function(c) c.MorphPoints(f))
        End Function
    End Class

End Namespace
