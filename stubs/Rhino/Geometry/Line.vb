' Stand-in for RhinoCommon's Rhino.Geometry.Line, Interval, BoundingBox and Box: value types that compute for real.
Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure Line
        Public Property From As Point3d
        Public Property [To] As Point3d
        Public Sub New(from As Point3d, [to] As Point3d)
            Me.From = from : Me.To = [to]
        End Sub
        Public Sub New(start As Point3d, span As Vector3d)
            From = start : [To] = start + span
        End Sub
        Public Sub New(start As Point3d, direction As Vector3d, length As Double)
            Dim d As Vector3d = direction
            If Not d.Unitize() Then d = Vector3d.ZAxis
            From = start : [To] = start + d * length
        End Sub
        Public Sub New(x0 As Double, y0 As Double, z0 As Double, x1 As Double, y1 As Double, z1 As Double)
            From = New Point3d(x0, y0, z0) : [To] = New Point3d(x1, y1, z1)
        End Sub
        Public Shared ReadOnly Property Unset As Line
            Get
                Return New Line(Point3d.Unset, Point3d.Unset)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return From.IsValid AndAlso [To].IsValid AndAlso From <> [To]
            End Get
        End Property
        Public Property Length As Double
            Get
                Return From.DistanceTo([To])
            End Get
            Set(value As Double)
                [To] = From + UnitTangent * value
            End Set
        End Property
        Public ReadOnly Property Direction As Vector3d
            Get
                Return [To] - From
            End Get
        End Property
        Public ReadOnly Property UnitTangent As Vector3d
            Get
                Dim v As Vector3d = Direction
                v.Unitize()
                Return v
            End Get
        End Property
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Return New BoundingBox({From, [To]})
            End Get
        End Property
        Public Function PointAt(t As Double) As Point3d
            Return From + (Me.To - From) * t
        End Function
        Public Function PointAtLength(distance As Double) As Point3d
            Return From + UnitTangent * distance
        End Function
        Public Function ClosestParameter(testPoint As Point3d) As Double
            Dim d As Vector3d = Direction
            Dim dd As Double = d * d
            If dd = 0 Then Return 0
            Return ((testPoint - From) * d) / dd
        End Function
        Public Function ClosestPoint(testPoint As Point3d, limitToFiniteSegment As Boolean) As Point3d
            Dim t As Double = ClosestParameter(testPoint)
            If limitToFiniteSegment Then t = Math.Max(0.0, Math.Min(1.0, t))
            Return PointAt(t)
        End Function
        Public Function DistanceTo(testPoint As Point3d, limitToFiniteSegment As Boolean) As Double
            Return ClosestPoint(testPoint, limitToFiniteSegment).DistanceTo(testPoint)
        End Function
        Public Function Transform(xform As Transform) As Boolean
            From = xform * From : [To] = xform * [To]
            Return True
        End Function
        Public Function Extend(distanceFrom As Double, distanceTo As Double) As Boolean
            Dim u As Vector3d = UnitTangent
            From -= u * distanceFrom : [To] += u * distanceTo
            Return True
        End Function
        Public Sub Flip()
            Dim p As Point3d = From
            From = [To] : [To] = p
        End Sub
        Public Function ToNurbsCurve() As NurbsCurve
            Return New NurbsCurve(1, New Point3d() {From, [To]}) With {.Domain = New Interval(0, Length)}
        End Function
        Public Overrides Function ToString() As String
            Return String.Format("{0},{1}", From, [To])
        End Function
        Public Shared Operator =(a As Line, b As Line) As Boolean
            Return a.From = b.From AndAlso a.To = b.To
        End Operator
        Public Shared Operator <>(a As Line, b As Line) As Boolean
            Return Not a = b
        End Operator
    End Structure

    <Serializable>
    Partial Public Structure Interval
        Public Property T0 As Double
        Public Property T1 As Double
        Public Sub New(t0 As Double, t1 As Double)
            Me.T0 = t0 : Me.T1 = t1
        End Sub
        Public Shared ReadOnly Property Unset As Interval
            Get
                Return New Interval(GeoMath.UnsetValue, GeoMath.UnsetValue)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return GeoMath.IsValidDouble(T0) AndAlso GeoMath.IsValidDouble(T1)
            End Get
        End Property
        Public ReadOnly Property Length As Double
            Get
                Return T1 - T0
            End Get
        End Property
        Default Public Property Item(index As Integer) As Double
            Get
                ' Any index other than 0 reads or writes T1 here. RhinoCommon throws
                ' IndexOutOfRangeException for indexes other than 0 and 1.
                Return If(index = 0, T0, T1)
            End Get
            Set(value As Double)
                If index = 0 Then T0 = value Else T1 = value
            End Set
        End Property
        Public ReadOnly Property Min As Double
            Get
                Return Math.Min(T0, T1)
            End Get
        End Property
        Public ReadOnly Property Max As Double
            Get
                Return Math.Max(T0, T1)
            End Get
        End Property
        Public ReadOnly Property Mid As Double
            Get
                Return (T0 + T1) / 2
            End Get
        End Property
        Public Function ParameterAt(normalizedParameter As Double) As Double
            Return T0 + normalizedParameter * (T1 - T0)
        End Function
        Public Function NormalizedParameterAt(intervalParameter As Double) As Double
            Return If(T1 = T0, 0.0, (intervalParameter - T0) / (T1 - T0))
        End Function
        Public Sub Swap()
            Dim t As Double = T0
            T0 = T1 : T1 = t
        End Sub
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1}", T0, T1)
        End Function
        Public Shared Operator =(a As Interval, b As Interval) As Boolean
            Return a.T0 = b.T0 AndAlso a.T1 = b.T1
        End Operator
        Public Shared Operator <>(a As Interval, b As Interval) As Boolean
            Return Not a = b
        End Operator
    End Structure

    <Serializable>
    Partial Public Structure BoundingBox
        Public Property Min As Point3d
        Public Property Max As Point3d
        Public Sub New(min As Point3d, max As Point3d)
            Me.Min = min : Me.Max = max
        End Sub
        Public Sub New(minX As Double, minY As Double, minZ As Double, maxX As Double, maxY As Double, maxZ As Double)
            Min = New Point3d(minX, minY, minZ) : Max = New Point3d(maxX, maxY, maxZ)
        End Sub
        Public Sub New(points As IEnumerable(Of Point3d))
            Min = Empty.Min : Max = Empty.Max
            If points Is Nothing Then Return
            For Each p As Point3d In points
                Union(p)
            Next
        End Sub
        Public Sub New(points As IEnumerable(Of Point3d), xform As Transform)
            Me.New(points.Select(Function(p) xform * p))
        End Sub
        ''' <summary>An invalid box (Min above Max) that any Union replaces.</summary>
        Public Shared ReadOnly Property Empty As BoundingBox
            Get
                Return New BoundingBox(New Point3d(1, 0, 0), New Point3d(-1, 0, 0))
            End Get
        End Property
        Public Shared ReadOnly Property Unset As BoundingBox
            Get
                Return New BoundingBox(Point3d.Unset, Point3d.Unset)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Min.IsValid AndAlso Max.IsValid AndAlso Min.X <= Max.X AndAlso Min.Y <= Max.Y AndAlso Min.Z <= Max.Z
            End Get
        End Property
        Public ReadOnly Property Center As Point3d
            Get
                Return (Min + Max) * 0.5
            End Get
        End Property
        Public ReadOnly Property Diagonal As Vector3d
            Get
                Return Max - Min
            End Get
        End Property
        ''' <summary>Bottom corners counter-clockwise from Min, then the top ones.</summary>
        Public Function GetCorners() As Point3d()
            Dim a As Point3d = Min, b As Point3d = Max
            Return New Point3d() {New Point3d(a.X, a.Y, a.Z), New Point3d(b.X, a.Y, a.Z), New Point3d(b.X, b.Y, a.Z), New Point3d(a.X, b.Y, a.Z),
                                  New Point3d(a.X, a.Y, b.Z), New Point3d(b.X, a.Y, b.Z), New Point3d(b.X, b.Y, b.Z), New Point3d(a.X, b.Y, b.Z)}
        End Function
        Public Function GetEdges() As Line()
            Dim c() As Point3d = GetCorners()
            Return New Line() {New Line(c(0), c(1)), New Line(c(1), c(2)), New Line(c(2), c(3)), New Line(c(3), c(0)),
                               New Line(c(4), c(5)), New Line(c(5), c(6)), New Line(c(6), c(7)), New Line(c(7), c(4)),
                               New Line(c(0), c(4)), New Line(c(1), c(5)), New Line(c(2), c(6)), New Line(c(3), c(7))}
        End Function
        Public Function PointAt(tx As Double, ty As Double, tz As Double) As Point3d
            Return New Point3d(Min.X + tx * (Max.X - Min.X), Min.Y + ty * (Max.Y - Min.Y), Min.Z + tz * (Max.Z - Min.Z))
        End Function
        Public Function ClosestPoint(point As Point3d) As Point3d
            Return New Point3d(Math.Max(Min.X, Math.Min(Max.X, point.X)), Math.Max(Min.Y, Math.Min(Max.Y, point.Y)), Math.Max(Min.Z, Math.Min(Max.Z, point.Z)))
        End Function
        Public Function Contains(point As Point3d) As Boolean
            Return Contains(point, False)
        End Function
        Public Function Contains(point As Point3d, strict As Boolean) As Boolean
            If Not IsValid Then Return False
            If strict Then
                Return point.X > Min.X AndAlso point.X < Max.X AndAlso point.Y > Min.Y AndAlso point.Y < Max.Y AndAlso point.Z > Min.Z AndAlso point.Z < Max.Z
            End If
            Return point.X >= Min.X AndAlso point.X <= Max.X AndAlso point.Y >= Min.Y AndAlso point.Y <= Max.Y AndAlso point.Z >= Min.Z AndAlso point.Z <= Max.Z
        End Function
        Public Function Contains(box As BoundingBox) As Boolean
            Return Contains(box.Min) AndAlso Contains(box.Max)
        End Function
        Public Sub Union(point As Point3d)
            If Not IsValid Then
                Min = point : Max = point
            Else
                Min = New Point3d(Math.Min(Min.X, point.X), Math.Min(Min.Y, point.Y), Math.Min(Min.Z, point.Z))
                Max = New Point3d(Math.Max(Max.X, point.X), Math.Max(Max.Y, point.Y), Math.Max(Max.Z, point.Z))
            End If
        End Sub
        Public Sub Union(other As BoundingBox)
            If Not other.IsValid Then Return
            Union(other.Min) : Union(other.Max)
        End Sub
        Public Shared Function Union(a As BoundingBox, b As BoundingBox) As BoundingBox
            Dim r As BoundingBox = a
            r.Union(b)
            Return If(r.IsValid, r, b)
        End Function
        Public Sub Inflate(amount As Double)
            Inflate(amount, amount, amount)
        End Sub
        Public Sub Inflate(xAmount As Double, yAmount As Double, zAmount As Double)
            Dim d As New Vector3d(xAmount, yAmount, zAmount)
            Min -= d : Max += d
        End Sub
        Public Function Transform(xform As Transform) As Boolean
            Dim b As New BoundingBox(GetCorners(), xform)
            Min = b.Min : Max = b.Max
            Return IsValid
        End Function
        Public Function ToBrep() As Brep
            Return Brep.CreateFromBox(Me)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format("{0} - {1}", Min, Max)
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Box
        Public Property Plane As Plane
        Public Property X As Interval
        Public Property Y As Interval
        Public Property Z As Interval
        Public Sub New(basePlane As Plane, xSize As Interval, ySize As Interval, zSize As Interval)
            Plane = basePlane : X = xSize : Y = ySize : Z = zSize
        End Sub
        Public Sub New(bbox As BoundingBox)
            Me.New(Plane.WorldXY, New Interval(bbox.Min.X, bbox.Max.X), New Interval(bbox.Min.Y, bbox.Max.Y), New Interval(bbox.Min.Z, bbox.Max.Z))
        End Sub
        Public Sub New(basePlane As Plane, box As BoundingBox)
            Me.New(basePlane, New Interval(box.Min.X, box.Max.X), New Interval(box.Min.Y, box.Max.Y), New Interval(box.Min.Z, box.Max.Z))
        End Sub
        Public Sub New(basePlane As Plane, points As IEnumerable(Of Point3d))
            Me.New(basePlane, New BoundingBox(points, Geometry.Transform.ChangeBasis(Plane.WorldXY, basePlane)))
        End Sub
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Plane.IsValid AndAlso X.IsValid AndAlso Y.IsValid AndAlso Z.IsValid
            End Get
        End Property
        Public ReadOnly Property Center As Point3d
            Get
                Return Plane.PointAt(X.Mid, Y.Mid, Z.Mid)
            End Get
        End Property
        Public ReadOnly Property BoundingBox As BoundingBox
            Get
                Return New BoundingBox(GetCorners())
            End Get
        End Property
        Public Function PointAt(x As Double, y As Double, z As Double) As Point3d
            Return Plane.PointAt(Me.X.ParameterAt(x), Me.Y.ParameterAt(y), Me.Z.ParameterAt(z))
        End Function
        Public Function GetCorners() As Point3d()
            Dim xs() As Double = {X.T0, X.T1, X.T1, X.T0}, ys() As Double = {Y.T0, Y.T0, Y.T1, Y.T1}
            Dim c(7) As Point3d
            For i As Integer = 0 To 3
                c(i) = Plane.PointAt(xs(i), ys(i), Z.T0)
                c(i + 4) = Plane.PointAt(xs(i), ys(i), Z.T1)
            Next
            Return c
        End Function
        Public Function Transform(xform As Transform) As Boolean
            Dim p As Plane = Plane
            Dim ok As Boolean = p.Transform(xform)
            Plane = p
            Return ok
        End Function
        Public Function ToBrep() As Brep
            Return Brep.CreateFromBox(Me)
        End Function
    End Structure

End Namespace
