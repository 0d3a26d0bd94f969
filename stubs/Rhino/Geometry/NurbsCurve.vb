' Stand-in for RhinoCommon's Rhino.Geometry.NurbsCurve: control points, weights and knots (openNURBS
' knot layout), evaluated for real with de Boor's algorithm.
Imports Rhino.Geometry.Collections

Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure ControlPoint
        Public Property Location As Point3d
        Public Property Weight As Double
        Public Sub New(pt As Point3d)
            Me.New(pt, 1.0)
        End Sub
        Public Sub New(pt As Point3d, weight As Double)
            Location = pt : Me.Weight = weight
        End Sub
    End Structure

    <Serializable>
    Partial Public Class NurbsCurve
        Inherits Curve
        Private m_degree As Integer
        Friend m_cv As New List(Of ControlPoint)
        Friend m_knots As New List(Of Double)

        ''' <summary>A clamped curve with uniform knots on the given control points.</summary>
        Friend Sub New(degree As Integer, points As IEnumerable(Of Point3d))
            m_cv.AddRange(points.Select(Function(p) New ControlPoint(p)))
            m_degree = Math.Max(1, Math.Min(degree, m_cv.Count - 1))
            Dim n As Integer = m_cv.Count, d As Integer = m_degree
            For i As Integer = 0 To n + d - 2
                m_knots.Add(Math.Max(0, Math.Min(i - d + 1, n - d)))
            Next
        End Sub
        Friend Sub New(degree As Integer, points As IEnumerable(Of Point3d), knots As IEnumerable(Of Double))
            m_degree = degree
            m_cv.AddRange(points.Select(Function(p) New ControlPoint(p)))
            m_knots.AddRange(knots)
        End Sub
        ''' <summary>
        ''' All control points start at the origin with clamped uniform knots already filled in,
        ''' whereas RhinoCommon's constructor only allocates the knot and control-point storage for
        ''' the caller to set.
        ''' </summary>
        Public Sub New(degree As Integer, pointCount As Integer)
            Me.New(degree, Enumerable.Repeat(Point3d.Origin, pointCount))
        End Sub

        Public Shared Function Create(periodic As Boolean, degree As Integer, points As IEnumerable(Of Point3d)) As NurbsCurve
            Dim p As List(Of Point3d) = points.ToList()
            If p.Count < 2 Then Return Nothing
            If Not periodic Then Return New NurbsCurve(degree, p)
            Dim d As Integer = Math.Max(1, Math.Min(degree, p.Count - 1))
            p.AddRange(p.Take(d).ToList())
            Return New NurbsCurve(d, p, Enumerable.Range(0, p.Count + d - 1).Select(Function(i) CDbl(i - d + 1)))
        End Function
        ''' <summary>The exact rational quadratic form of an arc, at most a quarter turn per span.</summary>
        Friend Shared Function FromArc(arc As Arc) As NurbsCurve
            If Not arc.IsValid Then Return Nothing
            Dim spans As Integer = Math.Max(1, CInt(Math.Ceiling(Math.Abs(arc.Angle) / (Math.PI / 2) - 0.000000001)))
            Dim dt As Double = arc.Angle / spans, w As Double = Math.Cos(dt / 2)
            Dim nc As New NurbsCurve(2, New Point3d() {})
            nc.m_degree = 2
            nc.m_cv.Add(New ControlPoint(arc.PointAt(arc.StartAngle)))
            nc.m_knots.AddRange({arc.StartAngle, arc.StartAngle})
            For i As Integer = 1 To spans
                Dim a1 As Double = arc.StartAngle + i * dt
                Dim c As New Circle(arc.Plane, arc.Radius / w)
                nc.m_cv.Add(New ControlPoint(c.PointAt(a1 - dt / 2), w))
                nc.m_cv.Add(New ControlPoint(arc.PointAt(a1)))
                nc.m_knots.AddRange({a1, a1})
            Next
            Return nc
        End Function

        Public Overrides ReadOnly Property Degree As Integer
            Get
                Return m_degree
            End Get
        End Property
        Public ReadOnly Property Points As NurbsCurvePointList
            Get
                Return New NurbsCurvePointList(Me)
            End Get
        End Property
        Public Overrides Property Domain As Interval
            Get
                Return New Interval(m_knots(m_degree - 1), m_knots(m_cv.Count - 1))
            End Get
            Set(value As Interval)
                Dim d As Interval = Domain
                If d.Length = 0 OrElse value.Length = 0 Then Return
                For i As Integer = 0 To m_knots.Count - 1
                    m_knots(i) = value.ParameterAt(d.NormalizedParameterAt(m_knots(i)))
                Next
            End Set
        End Property
        Friend Overrides Function SampleParameters() As Double()
            Dim res As New List(Of Double)
            Dim ks As List(Of Double) = m_knots.Skip(m_degree - 1).Take(m_cv.Count - m_degree + 1).Distinct().ToList()
            Dim per As Integer = If(m_degree = 1, 1, Math.Max(8, Math.Min(64, 4096 \ Math.Max(1, ks.Count - 1))))
            For i As Integer = 0 To ks.Count - 2
                For j As Integer = 0 To per - 1
                    res.Add(ks(i) + (ks(i + 1) - ks(i)) * j / per)
                Next
            Next
            res.Add(ks(ks.Count - 1))
            Return res.ToArray()
        End Function
        ''' <summary>de Boor's algorithm on homogeneous control points.</summary>
        Public Overrides Function PointAt(t As Double) As Point3d
            Dim n As Integer = m_cv.Count, d As Integer = m_degree
            Dim u As New List(Of Double) From {m_knots(0)}
            u.AddRange(m_knots) : u.Add(m_knots(m_knots.Count - 1))
            Dim s As Integer = d
            Do While s < n - 1 AndAlso t >= u(s + 1)
                s += 1
            Loop
            Dim px(d), py(d), pz(d), pw(d) As Double
            For j As Integer = 0 To d
                Dim c As ControlPoint = m_cv(s - d + j)
                px(j) = c.Location.X * c.Weight : py(j) = c.Location.Y * c.Weight : pz(j) = c.Location.Z * c.Weight : pw(j) = c.Weight
            Next
            For r As Integer = 1 To d
                For j As Integer = d To r Step -1
                    Dim i As Integer = s - d + j
                    Dim den As Double = u(i + d - r + 1) - u(i)
                    Dim a As Double = If(den = 0, 0, (t - u(i)) / den)
                    px(j) = (1 - a) * px(j - 1) + a * px(j) : py(j) = (1 - a) * py(j - 1) + a * py(j)
                    pz(j) = (1 - a) * pz(j - 1) + a * pz(j) : pw(j) = (1 - a) * pw(j - 1) + a * pw(j)
                Next
            Next
            Return New Point3d(px(d) / pw(d), py(d) / pw(d), pz(d) / pw(d))
        End Function
        Public Overrides Function Reverse() As Boolean
            m_cv.Reverse()
            Dim k As List(Of Double) = m_knots.Select(Function(x) -x).Reverse().ToList()
            m_knots.Clear() : m_knots.AddRange(k)
            Return True
        End Function
        ''' <summary>Weighted points transform as homogeneous points; this stand-in keeps weights for affine maps.</summary>
        Public Overrides Function Transform(xform As Transform) As Boolean
            For i As Integer = 0 To m_cv.Count - 1
                m_cv(i) = New ControlPoint(xform * m_cv(i).Location, m_cv(i).Weight)
            Next
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            For i As Integer = 0 To m_cv.Count - 1
                m_cv(i) = New ControlPoint(f(m_cv(i).Location), m_cv(i).Weight)
            Next
            Return True
        End Function
        Public Overrides Function MakeClosed(tolerance As Double) As Boolean
            If IsClosed Then Return True
            If m_cv.Count <= 3 Then Return False
            If tolerance > 0 AndAlso PointAtStart.DistanceTo(PointAtEnd) > tolerance Then Return False
            m_cv(m_cv.Count - 1) = New ControlPoint(m_cv(0).Location, m_cv(0).Weight)
            Return True
        End Function
        Public Overrides Function ToNurbsCurve() As NurbsCurve
            Return DirectCast(Duplicate(), NurbsCurve)
        End Function
        Public Overrides Function ChangeClosedCurveSeam(t As Double) As Boolean
            Dim pts As Polyline = SeamPoints(t)
            If pts Is Nothing Then Return False
            ' The curve is rebuilt as a degree-1 curve through the seam points, so a smooth or
            ' rational curve loses its exact shape and weights here, whereas RhinoCommon keeps the
            ' shape and only moves the seam.
            Dim nc As New NurbsCurve(1, pts) With {.Domain = New Interval(t, t + Domain.Length)}
            m_degree = 1 : m_cv = nc.m_cv : m_knots = nc.m_knots
            Return True
        End Function
    End Class

End Namespace

Namespace Rhino.Geometry.Collections
    <Serializable>
    Partial Public Class NurbsCurvePointList
        Implements IEnumerable(Of ControlPoint)
        Private ReadOnly m_owner As NurbsCurve
        Friend Sub New(owner As NurbsCurve)
            m_owner = owner
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_owner.m_cv.Count
            End Get
        End Property
        Default Public Property Item(index As Integer) As ControlPoint
            Get
                Return m_owner.m_cv(index)
            End Get
            Set(value As ControlPoint)
                m_owner.m_cv(index) = value
            End Set
        End Property
        Public Function SetPoint(index As Integer, point As Point3d) As Boolean
            m_owner.m_cv(index) = New ControlPoint(point)
            Return True
        End Function
        Public Function SetPoint(index As Integer, point As Point3d, weight As Double) As Boolean
            m_owner.m_cv(index) = New ControlPoint(point, weight)
            Return True
        End Function
        Public Function GetPoint(index As Integer, ByRef point As Point3d) As Boolean
            point = m_owner.m_cv(index).Location
            Return True
        End Function
        Public Function GetEnumerator() As IEnumerator(Of ControlPoint) Implements IEnumerable(Of ControlPoint).GetEnumerator
            Return m_owner.m_cv.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
End Namespace
