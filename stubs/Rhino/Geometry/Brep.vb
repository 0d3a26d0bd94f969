' Stand-in for RhinoCommon's surfaces and boundary representations. Points, normals, closest points,
' bounding boxes and transforms of plane, extrusion and NURBS surfaces compute for real, and a brep keeps
' its faces and edges; solid modelling that only the CAD system can do (booleans, fillets, patches,
' planar fills, joins, splits, caps, network surfaces) returns Nothing or an empty result.
Imports Rhino.Geometry.Collections

Namespace Rhino.Geometry

    Public Enum IsoStatus
        None = 0
        X = 1
        Y = 2
        West = 3
        South = 4
        East = 5
        North = 6
    End Enum

    <Serializable>
    Partial Public MustInherit Class Surface
        Inherits GeometryBase
        Public MustOverride Function Domain(direction As Integer) As Interval
        Public MustOverride Function PointAt(u As Double, v As Double) As Point3d

        ''' <summary>
        ''' The box is taken from a 17 by 17 grid of surface points, so a bulge between samples can
        ''' reach past it, unlike RhinoCommon, whose surface bounding box encloses the surface.
        ''' </summary>
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Dim du As Interval = Domain(0), dv As Interval = Domain(1)
            Return From i In Enumerable.Range(0, 17) From j In Enumerable.Range(0, 17) Select PointAt(du.ParameterAt(i / 16.0), dv.ParameterAt(j / 16.0))
        End Function
        Public Overridable Function NormalAt(u As Double, v As Double) As Vector3d
            Dim du As Interval = Domain(0), dv As Interval = Domain(1)
            Dim hu As Double = du.Length * 0.000001, hv As Double = dv.Length * 0.000001
            Dim uu As Double = Math.Min(u, du.Max - hu), vv As Double = Math.Min(v, dv.Max - hv)
            Dim p As Point3d = PointAt(uu, vv)
            Dim n As Vector3d = Vector3d.CrossProduct(PointAt(uu + hu, vv) - p, PointAt(uu, vv + hv) - p)
            n.Unitize()
            Return n
        End Function
        ''' <summary>Grid search refined three times around the best sample.</summary>
        Public Overridable Function ClosestPoint(testPoint As Point3d, ByRef u As Double, ByRef v As Double) As Boolean
            Dim ru As Interval = Domain(0), rv As Interval = Domain(1)
            Dim du As Interval = ru, dv As Interval = rv
            ' With a domain 10 wide, the four passes scan windows 10, 2, 0.4 and 0.08 wide (each a
            ' tenth of the span either side of the last best sample), the last sampled every
            ' 0.004; the answer can stay on a local nearest spot and True comes back in every
            ' case, whereas RhinoCommon finds the true closest point and answers False when it
            ' fails.
            For pass As Integer = 0 To 3
                Dim best As Double = Double.MaxValue
                For i As Integer = 0 To 20
                    For j As Integer = 0 To 20
                        Dim a As Double = du.ParameterAt(i / 20.0), b As Double = dv.ParameterAt(j / 20.0)
                        Dim d As Double = PointAt(a, b).DistanceToSquared(testPoint)
                        If d < best Then best = d : u = a : v = b
                    Next
                Next
                Dim su As Double = du.Length / 10, sv As Double = dv.Length / 10
                du = New Interval(Math.Max(ru.Min, u - su), Math.Min(ru.Max, u + su))
                dv = New Interval(Math.Max(rv.Min, v - sv), Math.Min(rv.Max, v + sv))
            Next
            Return True
        End Function
        ''' <summary>Point and first (or also second: uu, uv, vv) derivatives by central differences.</summary>
        Public Function Evaluate(u As Double, v As Double, numberDerivatives As Integer, ByRef point As Point3d, ByRef derivatives As Vector3d()) As Boolean
            ' Derivatives here are central differences with steps of a ten-thousandth of each
            ' domain, and asking for more than two orders still gives only the five up to the
            ' second, whereas RhinoCommon returns exact derivatives of the requested count.
            Dim hu As Double = Domain(0).Length * 0.0001, hv As Double = Domain(1).Length * 0.0001
            point = PointAt(u, v)
            Dim du As Vector3d = (PointAt(u + hu, v) - PointAt(u - hu, v)) / (2 * hu)
            Dim dv As Vector3d = (PointAt(u, v + hv) - PointAt(u, v - hv)) / (2 * hv)
            If numberDerivatives < 2 Then
                derivatives = {du, dv}
            Else
                Dim c As Vector3d = New Vector3d(point) * 2
                derivatives = {du, dv, (New Vector3d(PointAt(u + hu, v)) + New Vector3d(PointAt(u - hu, v)) - c) / (hu * hu),
                               ((PointAt(u + hu, v + hv) - PointAt(u + hu, v - hv)) - (PointAt(u - hu, v + hv) - PointAt(u - hu, v - hv))) / (4 * hu * hv),
                               (New Vector3d(PointAt(u, v + hv)) + New Vector3d(PointAt(u, v - hv)) - c) / (hv * hv)}
            End If
            Return point.IsValid
        End Function
        ''' <summary>True when the surface's samples lie on one plane within tolerance.</summary>
        Public Function TryGetPlane(ByRef plane As Plane, Optional tolerance As Double = 0.000000001) As Boolean
            Dim du As Interval = Domain(0), dv As Interval = Domain(1)
            Dim p As New Plane(PointAt(du.Min, dv.Min), PointAt(du.Max, dv.Min), PointAt(du.Min, dv.Max))
            If Not p.IsValid OrElse BoundingPoints().Any(Function(q) Math.Abs(p.DistanceTo(q)) > Math.Max(tolerance, 0.000000001)) Then Return False
            plane = p
            Return True
        End Function
        ''' <summary>Plane at (u, v): origin on the surface, X along u, Z the normal.</summary>
        Public Function FrameAt(u As Double, v As Double, ByRef frame As Plane) As Boolean
            Dim h As Double = Domain(0).Length * 0.000001
            Dim p As Point3d = PointAt(u, v)
            Dim du As Vector3d = If(u + h <= Domain(0).Max, PointAt(u + h, v) - p, p - PointAt(u - h, v))
            Dim n As Vector3d = NormalAt(u, v)
            frame = New Plane(p, du, Vector3d.CrossProduct(n, du))
            Return frame.IsValid
        End Function
        ''' <summary>
        ''' The iso curve is a degree-1 polyline through 65 evenly spaced surface points, given the
        ''' surface's domain in that direction, whereas RhinoCommon extracts the exact curve.
        ''' </summary>
        Public Function IsoCurve(direction As Integer, constantParameter As Double) As Curve
            Dim d As Interval = Domain(direction)
            Dim pts As New List(Of Point3d)
            For i As Integer = 0 To 64
                Dim s As Double = d.ParameterAt(i / 64.0)
                pts.Add(If(direction = 0, PointAt(s, constantParameter), PointAt(constantParameter, s)))
            Next
            Return New NurbsCurve(1, pts) With {.Domain = d}
        End Function
        ''' <summary>Surface offsets need the CAD system: none here (plane surfaces excepted).</summary>
        Public Overridable Function Offset(distance As Double, tolerance As Double) As Surface
            Return Nothing
        End Function
        ''' <summary>Surface extension needs the CAD system: none here.</summary>
        Public Function Extend(edge As IsoStatus, extensionLength As Double, smooth As Boolean) As Surface
            Return Nothing
        End Function
        Public Function ToBrep() As Brep
            Return Brep.CreateFromSurface(Me)
        End Function
        ''' <summary>A copy with direction's parameter reversed; kinds other than plane and NURBS surfaces give Nothing.</summary>
        Public Overridable Function Reverse(direction As Integer) As Surface
            Return Nothing
        End Function
        ''' <summary>A copy with u and v swapped; kinds other than plane and NURBS surfaces give Nothing.</summary>
        Public Overridable Function Transpose() As Surface
            Return Nothing
        End Function
        Public Shared Function CreateExtrusion(profile As Curve, direction As Vector3d) As Surface
            If profile Is Nothing Then Return Nothing
            Return New SumSurface(profile, direction)
        End Function
    End Class

    <Serializable>
    Partial Public Class PlaneSurface
        Inherits Surface
        Friend m_plane As Plane
        Private m_x, m_y As Interval
        Public Sub New(plane As Plane, xExtents As Interval, yExtents As Interval)
            m_plane = plane : m_x = xExtents : m_y = yExtents
        End Sub
        Public Overrides Function Domain(direction As Integer) As Interval
            Return If(direction = 0, m_x, m_y)
        End Function
        Public Overrides Function PointAt(u As Double, v As Double) As Point3d
            Return m_plane.PointAt(u, v)
        End Function
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {PointAt(m_x.T0, m_y.T0), PointAt(m_x.T1, m_y.T0), PointAt(m_x.T1, m_y.T1), PointAt(m_x.T0, m_y.T1)}
        End Function
        Public Overrides Function NormalAt(u As Double, v As Double) As Vector3d
            Return m_plane.ZAxis
        End Function
        Public Overrides Function ClosestPoint(testPoint As Point3d, ByRef u As Double, ByRef v As Double) As Boolean
            m_plane.ClosestParameter(testPoint, u, v)
            u = Math.Max(m_x.Min, Math.Min(m_x.Max, u)) : v = Math.Max(m_y.Min, Math.Min(m_y.Max, v))
            Return True
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Dim p As Point3d = xform * PointAt(m_x.T0, m_y.T0), q As Point3d = xform * PointAt(m_x.T1, m_y.T1), x0, y0, x1, y1 As Double
            Dim det As Double = (xform * Vector3d.XAxis) * Vector3d.CrossProduct(xform * Vector3d.YAxis, xform * Vector3d.ZAxis)
            If Not m_plane.Transform(xform) OrElse Math.Abs(Math.Abs(det) - 1) <= 0.00000001 Then Return m_plane.IsValid
            m_plane.ClosestParameter(p, x0, y0) : m_plane.ClosestParameter(q, x1, y1)
            m_x = New Interval(x0, x1) : m_y = New Interval(y0, y1)
            Return True
        End Function
        Public Overrides Function Reverse(direction As Integer) As Surface
            If direction = 0 Then Return New PlaneSurface(New Plane(m_plane.Origin, -m_plane.XAxis, m_plane.YAxis), New Interval(-m_x.T1, -m_x.T0), m_y)
            Return New PlaneSurface(New Plane(m_plane.Origin, m_plane.XAxis, -m_plane.YAxis), m_x, New Interval(-m_y.T1, -m_y.T0))
        End Function
        Public Overrides Function Transpose() As Surface
            Return New PlaneSurface(New Plane(m_plane.Origin, m_plane.YAxis, m_plane.XAxis), m_y, m_x)
        End Function
        Public Overrides Function Offset(distance As Double, tolerance As Double) As Surface
            Dim p As Plane = m_plane
            p.Origin += p.ZAxis * distance
            Return New PlaneSurface(p, m_x, m_y)
        End Function
    End Class

    ''' <summary>A profile curve swept along a straight direction.</summary>
    <Serializable>
    Partial Public Class SumSurface
        Inherits Surface
        Private m_curve As Curve
        Private m_dir As Vector3d
        Friend Sub New(profile As Curve, direction As Vector3d)
            m_curve = profile.DuplicateCurve() : m_dir = direction
        End Sub
        Public Overrides Function Domain(direction As Integer) As Interval
            Return If(direction = 0, m_curve.Domain, New Interval(0, m_dir.Length))
        End Function
        Public Overrides Function PointAt(u As Double, v As Double) As Point3d
            Dim d As Vector3d = m_dir
            d.Unitize()
            Return m_curve.PointAt(u) + d * v
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            m_dir = xform * m_dir
            Return m_curve.Transform(xform)
        End Function
    End Class

    <Serializable>
    Partial Public Class NurbsSurface
        Inherits Surface
        Friend m_countU, m_countV, m_degreeU, m_degreeV As Integer
        Friend m_cv As New List(Of Point3d)
        ''' <summary>A clamped uniform surface on a grid of control points (u rows of v points).</summary>
        Public Shared Function CreateFromPoints(points As IEnumerable(Of Point3d), uCount As Integer, vCount As Integer, uDegree As Integer, vDegree As Integer) As NurbsSurface
            Dim s As New NurbsSurface With {.m_countU = uCount, .m_countV = vCount, .m_degreeU = Math.Min(uDegree, uCount - 1), .m_degreeV = Math.Min(vDegree, vCount - 1)}
            s.m_cv.AddRange(points)
            If s.m_cv.Count <> uCount * vCount OrElse uCount < 2 OrElse vCount < 2 Then Return Nothing
            Return s
        End Function
        ''' <summary>Network surfaces need the CAD system: none here.</summary>
        Public Shared Function CreateNetworkSurface(curves As IEnumerable(Of Curve), continuity As Integer, edgeTolerance As Double, interiorTolerance As Double, angleTolerance As Double, ByRef [error] As Integer) As NurbsSurface
            [error] = 1
            Return Nothing
        End Function
        Public ReadOnly Property Points As NurbsSurfacePointList
            Get
                Return New NurbsSurfacePointList(Me)
            End Get
        End Property
        Public Overrides Function Domain(direction As Integer) As Interval
            Return New Interval(0, If(direction = 0, m_countU - m_degreeU, m_countV - m_degreeV))
        End Function
        Public Overrides Function PointAt(u As Double, v As Double) As Point3d
            Dim rows As New List(Of Point3d)
            For i As Integer = 0 To m_countU - 1
                rows.Add(New NurbsCurve(m_degreeV, m_cv.Skip(i * m_countV).Take(m_countV)).PointAt(v))
            Next
            Return New NurbsCurve(m_degreeU, rows).PointAt(u)
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            For i As Integer = 0 To m_cv.Count - 1
                m_cv(i) = xform * m_cv(i)
            Next
            Return True
        End Function
        Public Overrides Function Reverse(direction As Integer) As Surface
            Dim s As New NurbsSurface With {.m_countU = m_countU, .m_countV = m_countV, .m_degreeU = m_degreeU, .m_degreeV = m_degreeV}
            For i As Integer = 0 To m_countU - 1
                For j As Integer = 0 To m_countV - 1
                    s.m_cv.Add(If(direction = 0, m_cv((m_countU - 1 - i) * m_countV + j), m_cv(i * m_countV + m_countV - 1 - j)))
                Next
            Next
            Return s
        End Function
        Public Overrides Function Transpose() As Surface
            Dim s As New NurbsSurface With {.m_countU = m_countV, .m_countV = m_countU, .m_degreeU = m_degreeV, .m_degreeV = m_degreeU}
            For j As Integer = 0 To m_countV - 1
                For i As Integer = 0 To m_countU - 1
                    s.m_cv.Add(m_cv(i * m_countV + j))
                Next
            Next
            Return s
        End Function
        ''' <summary>The side nearest, in 3D distance, to the surface's point at (u, v).</summary>
        Public Function ClosestSide(u As Double, v As Double) As IsoStatus
            Dim du As Interval = Domain(0), dv As Interval = Domain(1), p As Point3d = PointAt(u, v)
            Dim d() As Double = {IsoCurve(1, du.Min), IsoCurve(0, dv.Min), IsoCurve(1, du.Max), IsoCurve(0, dv.Max)}.Select(Function(c) c.Samples().ClosestPoint(p).DistanceTo(p)).ToArray()
            Dim sides() As IsoStatus = {IsoStatus.West, IsoStatus.South, IsoStatus.East, IsoStatus.North}
            Return sides(Array.IndexOf(d, d.Min()))
        End Function
    End Class

    ''' <summary>A face of a brep: its surface.</summary>
    <Serializable>
    Partial Public Class BrepFace
        Inherits Surface
        Friend m_srf As Surface
        Friend Sub New(srf As Surface)
            m_srf = srf
        End Sub
        Public Overrides Function Domain(direction As Integer) As Interval
            Return m_srf.Domain(direction)
        End Function
        Public Overrides Function PointAt(u As Double, v As Double) As Point3d
            Return m_srf.PointAt(u, v)
        End Function
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return m_srf.BoundingPoints()
        End Function
        Public Overrides Function NormalAt(u As Double, v As Double) As Vector3d
            Return If(m_flipped, -m_srf.NormalAt(u, v), m_srf.NormalAt(u, v))
        End Function
        Public Overrides Function ClosestPoint(testPoint As Point3d, ByRef u As Double, ByRef v As Double) As Boolean
            Return m_srf.ClosestPoint(testPoint, u, v)
        End Function
        Public Overrides Function Offset(distance As Double, tolerance As Double) As Surface
            Return m_srf.Offset(distance, tolerance)
        End Function
        Public Overrides Function Reverse(direction As Integer) As Surface
            Return m_srf.Reverse(direction)
        End Function
        Public Overrides Function Transpose() As Surface
            Return m_srf.Transpose()
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Return m_srf.Transform(xform)
        End Function
    End Class

    ''' <summary>An edge of a brep: its curve.</summary>
    <Serializable>
    Partial Public Class BrepEdge
        Inherits Curve
        Friend m_crv As Curve
        Friend Sub New(crv As Curve)
            m_crv = crv
        End Sub
        Public Overrides Property Domain As Interval
            Get
                Return m_crv.Domain
            End Get
            Set(value As Interval)
                m_crv.Domain = value
            End Set
        End Property
        Friend Overrides Function SampleParameters() As Double()
            Return m_crv.SampleParameters()
        End Function
        Public Overrides Function PointAt(t As Double) As Point3d
            Return m_crv.PointAt(t)
        End Function
        Public Overrides Function Reverse() As Boolean
            Return m_crv.Reverse()
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Return m_crv.Transform(xform)
        End Function
    End Class

    <Serializable>
    Partial Public Class Brep
        Inherits GeometryBase
        Friend m_faces As New List(Of BrepFace)
        Friend m_edges As New List(Of BrepEdge)
        Friend m_solid As Boolean

        Public ReadOnly Property Faces As BrepFaceList
            Get
                Return New BrepFaceList(m_faces)
            End Get
        End Property
        Public ReadOnly Property Edges As BrepEdgeList
            Get
                Return New BrepEdgeList(m_edges)
            End Get
        End Property
        ''' <summary>
        ''' The flag is fixed when the brep is made (CreateFromBox sets it, CreateFromSurface leaves
        ''' it False), and nothing in this file recomputes it, while RhinoCommon's IsSolid is worked
        ''' out from how the brep's faces meet at its edges.
        ''' </summary>
        Public ReadOnly Property IsSolid As Boolean
            Get
                Return m_solid
            End Get
        End Property
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return m_faces.SelectMany(Function(f) f.BoundingPoints())
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            For Each f As BrepFace In m_faces
                f.Transform(xform)
            Next
            For Each e As BrepEdge In m_edges
                e.Transform(xform)
            Next
            Return True
        End Function
        Public Function DuplicateBrep() As Brep
            Return DirectCast(Duplicate(), Brep)
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Dim best As Point3d = Point3d.Unset
            For Each f As BrepFace In m_faces
                Dim u, v As Double
                f.ClosestPoint(testPoint, u, v)
                Dim p As Point3d = f.PointAt(u, v)
                If Not best.IsValid OrElse p.DistanceTo(testPoint) < best.DistanceTo(testPoint) Then best = p
            Next
            Return best
        End Function
        ''' <summary>Exact for solids bounded by planes (boxes); other breps need the CAD system and answer False.</summary>
        Public Function IsPointInside(point As Point3d, tolerance As Double, strictlyIn As Boolean) As Boolean
            If Not m_solid OrElse m_faces.Count = 0 Then Return False
            For Each f As BrepFace In m_faces
                Dim ps As PlaneSurface = TryCast(f.m_srf, PlaneSurface)
                If ps Is Nothing Then Return False
                Dim d As Double = ps.m_plane.DistanceTo(point)
                If d > If(strictlyIn, -tolerance, tolerance) Then Return False
            Next
            Return True
        End Function
        Public Function CapPlanarHoles(tolerance As Double) As Brep
            Return Nothing
        End Function
        Public Function MergeCoplanarFaces(tolerance As Double) As Boolean
            Return False
        End Function
        Public Function Split(cutter As Brep, intersectionTolerance As Double) As Brep()
            Return New Brep() {}
        End Function

        ''' <summary>
        ''' Four edges are made in every case, south, east, north and west in that order, even when
        ''' a side shrinks to a point or two sides meet at a seam, where RhinoCommon's brep has
        ''' fewer edges.
        ''' </summary>
        Public Shared Function CreateFromSurface(surface As Surface) As Brep
            If surface Is Nothing Then Return Nothing
            Dim b As New Brep
            b.m_faces.Add(New BrepFace(DirectCast(surface.Duplicate(), Surface)))
            Dim du As Interval = surface.Domain(0), dv As Interval = surface.Domain(1)
            b.m_edges.AddRange({surface.IsoCurve(0, dv.Min), surface.IsoCurve(1, du.Max), surface.IsoCurve(0, dv.Max), surface.IsoCurve(1, du.Min)}.Select(Function(c) New BrepEdge(c)))
            Return b
        End Function
        Public Shared Function CreateFromBox(box As BoundingBox) As Brep
            Return CreateFromBox(New Box(box))
        End Function
        ''' <summary>Six plane faces and twelve line edges.</summary>
        Public Shared Function CreateFromBox(box As Box) As Brep
            Dim b As New Brep With {.m_solid = True}
            Dim c() As Point3d = box.GetCorners()
            Dim quads(,) As Integer = {{0, 3, 1}, {4, 5, 7}, {0, 1, 4}, {1, 2, 5}, {2, 3, 6}, {3, 0, 7}}
            For i As Integer = 0 To 5
                Dim o As Point3d = c(quads(i, 0))
                Dim xv As Vector3d = c(quads(i, 1)) - o, yv As Vector3d = c(quads(i, 2)) - o
                b.m_faces.Add(New BrepFace(New PlaneSurface(New Plane(o, xv, yv), New Interval(0, xv.Length), New Interval(0, yv.Length))))
            Next
            For Each l As Line In New BoundingBox(0, 0, 0, 1, 1, 1).GetEdges()
                b.m_edges.Add(New BrepEdge(New LineCurve(box.PointAt(l.From.X, l.From.Y, l.From.Z), box.PointAt(l.To.X, l.To.Y, l.To.Z))))
            Next
            Return b
        End Function
        Public Shared Function CreateBooleanDifference(firstBrep As Brep, secondBrep As Brep, tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function CreateBooleanDifference(firstSet As IEnumerable(Of Brep), secondSet As IEnumerable(Of Brep), tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function CreateFilletEdges(brep As Brep, edgeIndices As IEnumerable(Of Integer), startRadii As IEnumerable(Of Double), endRadii As IEnumerable(Of Double), blendType As BlendType, railType As RailType, tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function CreatePatch(geometry As IEnumerable(Of GeometryBase), startingSurface As Surface, tolerance As Double) As Brep
            Return Nothing
        End Function
        Public Shared Function CreatePatch(geometry As IEnumerable(Of GeometryBase), startingSurface As Surface, uSpans As Integer, vSpans As Integer, trim As Boolean, tangency As Boolean, pointSpacing As Double, flexibility As Double, surfacePull As Double, fixEdges As Boolean(), tolerance As Double) As Brep
            Return Nothing
        End Function
        Public Shared Function CreatePlanarBreps(inputLoops As IEnumerable(Of Curve), Optional tolerance As Double = 0.001) As Brep()
            Return Nothing
        End Function
        Public Shared Function CreatePlanarBreps(inputLoop As Curve, tolerance As Double) As Brep()
            Return Nothing
        End Function
        Public Shared Function JoinBreps(brepsToJoin As IEnumerable(Of Brep), tolerance As Double) As Brep()
            Return Nothing
        End Function
    End Class

End Namespace

Namespace Rhino.Geometry.Collections
    <Serializable>
    Partial Public Class BrepFaceList
        Inherits ObjectModel.ReadOnlyCollection(Of BrepFace)
        Friend Sub New(faces As IList(Of BrepFace))
            MyBase.New(faces)
        End Sub
    End Class

    <Serializable>
    Partial Public Class BrepEdgeList
        Inherits ObjectModel.ReadOnlyCollection(Of BrepEdge)
        Friend Sub New(edges As IList(Of BrepEdge))
            MyBase.New(edges)
        End Sub
    End Class

    <Serializable>
    Partial Public Class NurbsSurfacePointList
        Private ReadOnly m_owner As NurbsSurface
        Friend Sub New(owner As NurbsSurface)
            m_owner = owner
        End Sub
        Public ReadOnly Property CountU As Integer
            Get
                Return m_owner.m_countU
            End Get
        End Property
        Public ReadOnly Property CountV As Integer
            Get
                Return m_owner.m_countV
            End Get
        End Property
        Public Function GetControlPoint(u As Integer, v As Integer) As ControlPoint
            Return New ControlPoint(m_owner.m_cv(u * m_owner.m_countV + v))
        End Function
        ''' <summary>
        ''' Only the location is stored, so a rational weight given in cp is dropped and
        ''' GetControlPoint hands back a point built from the location alone, whereas RhinoCommon
        ''' keeps the weight.
        ''' </summary>
        Public Function SetControlPoint(u As Integer, v As Integer, cp As ControlPoint) As Boolean
            m_owner.m_cv(u * m_owner.m_countV + v) = cp.Location
            Return True
        End Function
    End Class
End Namespace
