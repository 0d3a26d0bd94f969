' Stand-in for RhinoCommon's Rhino.Geometry.Circle, Arc, Sphere, Cylinder and Polyline: value types that compute for real.
Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure Circle
        Public Property Plane As Plane
        Public Property Radius As Double
        Public Sub New(radius As Double)
            Me.New(Plane.WorldXY, radius)
        End Sub
        Public Sub New(plane As Plane, radius As Double)
            Me.Plane = plane : Me.Radius = radius
        End Sub
        Public Sub New(center As Point3d, radius As Double)
            Me.New(New Plane(center, Vector3d.XAxis, Vector3d.YAxis), radius)
        End Sub
        Public Sub New(plane As Plane, center As Point3d, radius As Double)
            Me.New(New Plane(center, plane.XAxis, plane.YAxis), radius)
        End Sub
        ''' <summary>Circle through three points.</summary>
        Public Sub New(point1 As Point3d, point2 As Point3d, point3 As Point3d)
            Dim a As Vector3d = point2 - point1, b As Vector3d = point3 - point1
            Dim n As Vector3d = Vector3d.CrossProduct(a, b)
            Dim nn As Double = n * n
            If nn = 0 Then Return
            Dim c As Point3d = point1 + (Vector3d.CrossProduct(n, a) * (b * b) + Vector3d.CrossProduct(b, n) * (a * a)) / (2 * nn)
            Plane = New Plane(c, point1 - c, Vector3d.CrossProduct(n, point1 - c))
            Radius = c.DistanceTo(point1)
        End Sub
        Public Property Center As Point3d
            Get
                Return Plane.Origin
            End Get
            Set(value As Point3d)
                Dim p As Plane = Plane
                p.Origin = value
                Plane = p
            End Set
        End Property
        Public ReadOnly Property Normal As Vector3d
            Get
                Return Plane.ZAxis
            End Get
        End Property
        Public Property Diameter As Double
            Get
                Return 2 * Radius
            End Get
            Set(value As Double)
                Radius = value / 2
            End Set
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Radius > 0 AndAlso Plane.IsValid
            End Get
        End Property
        ''' <summary>
        ''' Samples 64 points, so the box can fall slightly inside the circle's true extent, unlike
        ''' RhinoCommon, whose circle bounding box is exact.
        ''' </summary>
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Dim pts As New List(Of Point3d)
                For i As Integer = 0 To 63
                    pts.Add(PointAt(i * Math.PI / 32))
                Next
                Return New BoundingBox(pts)
            End Get
        End Property
        Public Function PointAt(t As Double) As Point3d
            Return Plane.PointAt(Radius * Math.Cos(t), Radius * Math.Sin(t))
        End Function
        Public Function TangentAt(t As Double) As Vector3d
            Return -Math.Sin(t) * Plane.XAxis + Math.Cos(t) * Plane.YAxis
        End Function
        Public Function ClosestParameter(testPoint As Point3d, ByRef t As Double) As Boolean
            Dim u, v As Double
            Plane.ClosestParameter(testPoint, u, v)
            If u = 0 AndAlso v = 0 Then t = 0 : Return False
            t = Math.Atan2(v, u)
            If t < 0 Then t += 2 * Math.PI
            Return True
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Dim t As Double
            If Not ClosestParameter(testPoint, t) Then Return Point3d.Unset
            Return PointAt(t)
        End Function
        Public Function Transform(xform As Transform) As Boolean
            Dim p As Plane = Plane
            Dim r As Point3d = xform * PointAt(0)
            Dim ok As Boolean = p.Transform(xform)
            Plane = p
            Radius = r.DistanceTo(p.Origin)
            Return ok
        End Function
        Public Function ToNurbsCurve() As NurbsCurve
            Return NurbsCurve.FromArc(New Arc(Me, 2 * Math.PI))
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Arc
        Public Property Plane As Plane
        Public Property Radius As Double
        Public Property AngleDomain As Interval
        Public Sub New(circle As Circle, angleRadians As Double)
            Me.New(circle, New Interval(0, angleRadians))
        End Sub
        Public Sub New(circle As Circle, angleIntervalRadians As Interval)
            Plane = circle.Plane : Radius = circle.Radius : AngleDomain = angleIntervalRadians
        End Sub
        Public Sub New(plane As Plane, radius As Double, angleRadians As Double)
            Me.New(New Circle(plane, radius), angleRadians)
        End Sub
        Public Sub New(plane As Plane, center As Point3d, radius As Double, angleRadians As Double)
            Me.New(New Circle(plane, center, radius), angleRadians)
        End Sub
        ''' <summary>Arc from startPoint through pointOnInterior to endPoint.</summary>
        Public Sub New(startPoint As Point3d, pointOnInterior As Point3d, endPoint As Point3d)
            Dim c As New Circle(startPoint, pointOnInterior, endPoint)
            Dim tm, te As Double
            c.ClosestParameter(pointOnInterior, tm)
            c.ClosestParameter(endPoint, te)
            If tm > te Then
                Dim p As Plane = c.Plane
                p.YAxis = -p.YAxis : p.ZAxis = -p.ZAxis
                c.Plane = p
                c.ClosestParameter(endPoint, te)
            End If
            Plane = c.Plane : Radius = c.Radius : AngleDomain = New Interval(0, te)
        End Sub
        ''' <summary>Arc from pointA, leaving along tangentA, to pointB.</summary>
        Public Sub New(pointA As Point3d, tangentA As Vector3d, pointB As Point3d)
            Dim chord As Vector3d = pointB - pointA
            Dim n As Vector3d = Vector3d.CrossProduct(tangentA, chord)
            Dim toCenter As Vector3d = Vector3d.CrossProduct(n, tangentA)
            toCenter.Unitize()
            Dim r As Double = (chord * chord) / (2 * (chord * toCenter))
            Dim c As Point3d = pointA + toCenter * r
            Dim p As New Plane(c, pointA - c, tangentA)
            Dim ca As New Circle(p, Math.Abs(r))
            Dim te As Double
            ca.ClosestParameter(pointB, te)
            Plane = p : Radius = Math.Abs(r) : AngleDomain = New Interval(0, te)
        End Sub
        Public Property Center As Point3d
            Get
                Return Plane.Origin
            End Get
            Set(value As Point3d)
                Dim p As Plane = Plane
                p.Origin = value
                Plane = p
            End Set
        End Property
        Public ReadOnly Property StartAngle As Double
            Get
                Return AngleDomain.T0
            End Get
        End Property
        Public ReadOnly Property EndAngle As Double
            Get
                Return AngleDomain.T1
            End Get
        End Property
        Public ReadOnly Property Angle As Double
            Get
                Return AngleDomain.Length
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Return Math.Abs(Angle * Radius)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Radius > 0 AndAlso Plane.IsValid AndAlso Angle > 0
            End Get
        End Property
        Public ReadOnly Property StartPoint As Point3d
            Get
                Return PointAt(StartAngle)
            End Get
        End Property
        Public ReadOnly Property MidPoint As Point3d
            Get
                Return PointAt(AngleDomain.Mid)
            End Get
        End Property
        Public ReadOnly Property EndPoint As Point3d
            Get
                Return PointAt(EndAngle)
            End Get
        End Property
        Public Function PointAt(t As Double) As Point3d
            Return New Circle(Plane, Radius).PointAt(t)
        End Function
        Public Function TangentAt(t As Double) As Vector3d
            Return New Circle(Plane, Radius).TangentAt(t)
        End Function
        Public Function ClosestParameter(testPoint As Point3d) As Double
            Dim t As Double
            Call New Circle(Plane, Radius).ClosestParameter(testPoint, t)
            Do While t < StartAngle
                t += 2 * Math.PI
            Loop
            If t > EndAngle Then
                t = If(PointAt(StartAngle).DistanceTo(testPoint) <= PointAt(EndAngle).DistanceTo(testPoint), StartAngle, EndAngle)
            End If
            Return t
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Return PointAt(ClosestParameter(testPoint))
        End Function
        Public Function Transform(xform As Transform) As Boolean
            Dim c As New Circle(Plane, Radius)
            Dim ok As Boolean = c.Transform(xform)
            Plane = c.Plane : Radius = c.Radius
            Return ok
        End Function
        Public Sub Reverse()
            Dim p As Plane = Plane
            p.YAxis = -p.YAxis : p.ZAxis = -p.ZAxis
            Plane = p
            AngleDomain = New Interval(-AngleDomain.T1, -AngleDomain.T0)
        End Sub
        Public Function ToNurbsCurve() As NurbsCurve
            Return NurbsCurve.FromArc(Me)
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Sphere
        Public Property EquatorialPlane As Plane
        Public Property Radius As Double
        Public Sub New(center As Point3d, radius As Double)
            Me.New(New Plane(center, Vector3d.XAxis, Vector3d.YAxis), radius)
        End Sub
        Public Sub New(equatorialPlane As Plane, radius As Double)
            Me.EquatorialPlane = equatorialPlane : Me.Radius = radius
        End Sub
        Public Property Center As Point3d
            Get
                Return EquatorialPlane.Origin
            End Get
            Set(value As Point3d)
                Dim p As Plane = EquatorialPlane
                p.Origin = value
                EquatorialPlane = p
            End Set
        End Property
        Public ReadOnly Property Diameter As Double
            Get
                Return 2 * Radius
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Radius > 0 AndAlso EquatorialPlane.IsValid
            End Get
        End Property
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Dim r As New Vector3d(Radius, Radius, Radius)
                Return New BoundingBox(Center - r, Center + r)
            End Get
        End Property
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Dim v As Vector3d = testPoint - Center
            If Not v.Unitize() Then Return Center + EquatorialPlane.XAxis * Radius
            Return Center + v * Radius
        End Function
        ''' <summary>
        ''' Gives a box brep around the sphere's bounding box, unlike RhinoCommon, which gives a
        ''' spherical surface.
        ''' </summary>
        Public Function ToBrep() As Brep
            Return Brep.CreateFromBox(BoundingBox)
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Cylinder
        Public Property BasePlane As Plane
        Public Property Radius As Double
        Public Property Height1 As Double
        Public Property Height2 As Double
        Public Sub New(baseCircle As Circle, height As Double)
            BasePlane = baseCircle.Plane : Radius = baseCircle.Radius : Height1 = 0 : Height2 = height
        End Sub
        Public ReadOnly Property Center As Point3d
            Get
                Return BasePlane.Origin
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Radius > 0 AndAlso BasePlane.IsValid AndAlso Height1 <> Height2
            End Get
        End Property
        ''' <summary>
        ''' Gives a box brep of the cylinder's square extent and ignores capBottom and capTop,
        ''' unlike RhinoCommon, which gives a cylindrical surface with caps as asked.
        ''' </summary>
        Public Function ToBrep(capBottom As Boolean, capTop As Boolean) As Brep
            Return Brep.CreateFromBox(New Box(BasePlane, New Interval(-Radius, Radius), New Interval(-Radius, Radius), New Interval(Height1, Height2)))
        End Function
    End Structure

    ''' <summary>An ordered list of points joined by straight segments.</summary>
    <Serializable>
    Partial Public Class Polyline
        Inherits List(Of Point3d)
        Public Sub New()
        End Sub
        Public Sub New(initialCapacity As Integer)
            MyBase.New(initialCapacity)
        End Sub
        Public Sub New(collection As IEnumerable(Of Point3d))
            MyBase.New(collection)
        End Sub
        ''' <summary>
        ''' Only counts points, unlike RhinoCommon, which also rejects invalid points and
        ''' zero-length segments.
        ''' </summary>
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Count >= 2
            End Get
        End Property
        Public ReadOnly Property IsClosed As Boolean
            Get
                Return Count >= 4 AndAlso Me(0).DistanceTo(Me(Count - 1)) <= GeoMath.ZeroTolerance
            End Get
        End Property
        Public ReadOnly Property SegmentCount As Integer
            Get
                Return Math.Max(0, Count - 1)
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Dim l As Double = 0
                For i As Integer = 1 To Count - 1
                    l += Me(i - 1).DistanceTo(Me(i))
                Next
                Return l
            End Get
        End Property
        Public Property First As Point3d
            Get
                Return Me(0)
            End Get
            Set(value As Point3d)
                Me(0) = value
            End Set
        End Property
        Public Property Last As Point3d
            Get
                Return Me(Count - 1)
            End Get
            Set(value As Point3d)
                Me(Count - 1) = value
            End Set
        End Property
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Return New BoundingBox(Me)
            End Get
        End Property
        Public ReadOnly Property CenterPoint As Point3d
            Get
                If Count = 0 Then Return Point3d.Unset
                Dim s As Point3d = Point3d.Origin
                For Each p As Point3d In Me
                    s += p
                Next
                Return s / Count
            End Get
        End Property
        Public Function SegmentAt(index As Integer) As Line
            Return New Line(Me(index), Me(index + 1))
        End Function
        ''' <summary>Parameter t runs 0..Count-1: integer part is the segment, fraction the place on it.</summary>
        Public Function PointAt(t As Double) As Point3d
            If Count = 0 Then Return Point3d.Unset
            If Count = 1 Then Return Me(0)
            Dim i As Integer = CInt(Math.Max(0, Math.Min(Count - 2, Math.Floor(t))))
            Return SegmentAt(i).PointAt(t - i)
        End Function
        Public Function ClosestParameter(testPoint As Point3d) As Double
            If Count < 2 Then Return 0
            Dim best As Double = Double.MaxValue, bestT As Double = 0
            For i As Integer = 0 To Count - 2
                Dim ln As Line = SegmentAt(i)
                Dim s As Double = Math.Max(0.0, Math.Min(1.0, ln.ClosestParameter(testPoint)))
                Dim d As Double = ln.PointAt(s).DistanceToSquared(testPoint)
                If d < best Then best = d : bestT = i + s
            Next
            Return bestT
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Return PointAt(ClosestParameter(testPoint))
        End Function
        Public Function Transform(xform As Transform) As Boolean
            For i As Integer = 0 To Count - 1
                Me(i) = xform * Me(i)
            Next
            Return True
        End Function
        Public Function Duplicate() As Polyline
            Return New Polyline(Me)
        End Function
        Public Function ToNurbsCurve() As NurbsCurve
            Return New NurbsCurve(1, Me)
        End Function
        Public Function ToPolylineCurve() As PolylineCurve
            Return New PolylineCurve(Me)
        End Function
    End Class

End Namespace
