' Stand-in for RhinoCommon's Rhino.Geometry.Plane and Transform: plain value types that compute for real.
Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure Plane
        Public Property Origin As Point3d
        Public Property XAxis As Vector3d
        Public Property YAxis As Vector3d
        Public Property ZAxis As Vector3d
        Public Sub New(origin As Point3d, normal As Vector3d)
            Dim z As Vector3d = normal
            z.Unitize()
            Dim x As New Vector3d
            x.PerpendicularTo(z)
            x.Unitize()
            Me.Origin = origin : ZAxis = z : XAxis = x : YAxis = Vector3d.CrossProduct(z, x)
        End Sub
        Public Sub New(origin As Point3d, xDirection As Vector3d, yDirection As Vector3d)
            Dim x As Vector3d = xDirection
            x.Unitize()
            Dim y As Vector3d = yDirection - (yDirection * x) * x
            y.Unitize()
            Me.Origin = origin : XAxis = x : YAxis = y : ZAxis = Vector3d.CrossProduct(x, y)
        End Sub
        Public Sub New(origin As Point3d, xPoint As Point3d, yPoint As Point3d)
            Me.New(origin, xPoint - origin, yPoint - origin)
        End Sub
        Public Sub New(other As Plane)
            Origin = other.Origin : XAxis = other.XAxis : YAxis = other.YAxis : ZAxis = other.ZAxis
        End Sub
        Public Shared ReadOnly Property WorldXY As Plane
            Get
                Return New Plane(Point3d.Origin, Vector3d.XAxis, Vector3d.YAxis)
            End Get
        End Property
        Public Shared ReadOnly Property WorldYZ As Plane
            Get
                Return New Plane(Point3d.Origin, Vector3d.YAxis, Vector3d.ZAxis)
            End Get
        End Property
        Public Shared ReadOnly Property WorldZX As Plane
            Get
                Return New Plane(Point3d.Origin, Vector3d.ZAxis, Vector3d.XAxis)
            End Get
        End Property
        Public Shared ReadOnly Property Unset As Plane
            Get
                Return New Plane With {.Origin = Point3d.Unset, .XAxis = Vector3d.Unset, .YAxis = Vector3d.Unset, .ZAxis = Vector3d.Unset}
            End Get
        End Property
        Public ReadOnly Property Normal As Vector3d
            Get
                Return ZAxis
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                ' Only the origin and the unit length of each axis are checked here; RhinoCommon
                ' also requires the axes to form a right-handed orthonormal frame, so a plane with
                ' skewed unit axes passes here but not there.
                Return Origin.IsValid AndAlso XAxis.IsUnitVector AndAlso YAxis.IsUnitVector AndAlso ZAxis.IsUnitVector
            End Get
        End Property
        Public Function PointAt(u As Double, v As Double) As Point3d
            Return Origin + u * XAxis + v * YAxis
        End Function
        Public Function PointAt(u As Double, v As Double, w As Double) As Point3d
            Return Origin + u * XAxis + v * YAxis + w * ZAxis
        End Function
        Public Function ClosestPoint(testPoint As Point3d) As Point3d
            Return testPoint - ((testPoint - Origin) * ZAxis) * ZAxis
        End Function
        Public Function ClosestParameter(testPoint As Point3d, ByRef s As Double, ByRef t As Double) As Boolean
            s = (testPoint - Origin) * XAxis
            t = (testPoint - Origin) * YAxis
            Return True
        End Function
        ''' <summary>Signed distance from the plane (positive on the normal's side).</summary>
        Public Function DistanceTo(testPoint As Point3d) As Double
            Return (testPoint - Origin) * ZAxis
        End Function
        Public Function RemapToPlaneSpace(ptSample As Point3d, ByRef ptPlane As Point3d) As Boolean
            Dim d As Vector3d = ptSample - Origin
            ptPlane = New Point3d(d * XAxis, d * YAxis, d * ZAxis)
            Return True
        End Function
        Public Function Transform(xform As Transform) As Boolean
            Dim o As Point3d = xform * Origin
            Dim x As Vector3d = xform * (Origin + XAxis) - o
            Dim y As Vector3d = xform * (Origin + YAxis) - o
            Dim p As New Plane(o, x, y)
            Origin = o : XAxis = p.XAxis : YAxis = p.YAxis : ZAxis = p.ZAxis
            Return IsValid
        End Function
        Public Function Translate(delta As Vector3d) As Boolean
            Origin += delta
            Return True
        End Function
        Public Function Rotate(angle As Double, axis As Vector3d) As Boolean
            Return Transform(Geometry.Transform.Rotation(angle, axis, Origin))
        End Function
        Public Function Rotate(angle As Double, axis As Vector3d, centerOfRotation As Point3d) As Boolean
            Return Transform(Geometry.Transform.Rotation(angle, axis, centerOfRotation))
        End Function
        Public Sub Flip()
            Dim x As Vector3d = XAxis
            XAxis = YAxis : YAxis = x : ZAxis = -ZAxis
        End Sub
        Public Overrides Function ToString() As String
            Return String.Format("Origin={0} XAxis={1}, YAxis={2}, ZAxis={3}", Origin, XAxis, YAxis, ZAxis)
        End Function
        Public Shared Operator =(a As Plane, b As Plane) As Boolean
            Return a.Origin = b.Origin AndAlso a.XAxis = b.XAxis AndAlso a.YAxis = b.YAxis AndAlso a.ZAxis = b.ZAxis
        End Operator
        Public Shared Operator <>(a As Plane, b As Plane) As Boolean
            Return Not a = b
        End Operator
    End Structure

    ''' <summary>A 4x4 matrix acting on homogeneous points (column vectors).</summary>
    <Serializable>
    Partial Public Structure Transform
        Public M00, M01, M02, M03, M10, M11, M12, M13, M20, M21, M22, M23, M30, M31, M32, M33 As Double
        Public Sub New(diagonalValue As Double)
            M00 = diagonalValue : M11 = diagonalValue : M22 = diagonalValue : M33 = 1
        End Sub
        Default Public Property Item(row As Integer, column As Integer) As Double
            Get
                ' An index pair outside 0 to 3 is not rejected: row*4+column picks another field,
                ' for example (0, 4) reads M10 and any sum outside 0 to 14 reads M33, and the
                ' setter writes the same way, whereas RhinoCommon throws IndexOutOfRangeException.
                Select Case row * 4 + column
                    Case 0 : Return M00
                    Case 1 : Return M01
                    Case 2 : Return M02
                    Case 3 : Return M03
                    Case 4 : Return M10
                    Case 5 : Return M11
                    Case 6 : Return M12
                    Case 7 : Return M13
                    Case 8 : Return M20
                    Case 9 : Return M21
                    Case 10 : Return M22
                    Case 11 : Return M23
                    Case 12 : Return M30
                    Case 13 : Return M31
                    Case 14 : Return M32
                    Case Else : Return M33
                End Select
            End Get
            Set(value As Double)
                Select Case row * 4 + column
                    Case 0 : M00 = value
                    Case 1 : M01 = value
                    Case 2 : M02 = value
                    Case 3 : M03 = value
                    Case 4 : M10 = value
                    Case 5 : M11 = value
                    Case 6 : M12 = value
                    Case 7 : M13 = value
                    Case 8 : M20 = value
                    Case 9 : M21 = value
                    Case 10 : M22 = value
                    Case 11 : M23 = value
                    Case 12 : M30 = value
                    Case 13 : M31 = value
                    Case 14 : M32 = value
                    Case Else : M33 = value
                End Select
            End Set
        End Property
        Public Shared ReadOnly Property Identity As Transform
            Get
                Return New Transform(1.0)
            End Get
        End Property
        Public Shared ReadOnly Property ZeroTransformation As Transform
            Get
                Return New Transform
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                For i As Integer = 0 To 15
                    If Not GeoMath.IsValidDouble(Me(i \ 4, i Mod 4)) Then Return False
                Next
                Return True
            End Get
        End Property
        Public Shared Function Translation(motion As Vector3d) As Transform
            Return Translation(motion.X, motion.Y, motion.Z)
        End Function
        Public Shared Function Translation(dx As Double, dy As Double, dz As Double) As Transform
            Dim t As Transform = Identity
            t.M03 = dx : t.M13 = dy : t.M23 = dz
            Return t
        End Function
        ''' <summary>Rotation about an axis through a centre (right hand rule).</summary>
        Public Shared Function Rotation(angleRadians As Double, rotationAxis As Vector3d, rotationCenter As Point3d) As Transform
            Return Rotation(Math.Sin(angleRadians), Math.Cos(angleRadians), rotationAxis, rotationCenter)
        End Function
        Public Shared Function Rotation(angleRadians As Double, rotationCenter As Point3d) As Transform
            Return Rotation(angleRadians, Vector3d.ZAxis, rotationCenter)
        End Function
        Public Shared Function Rotation(sinAngle As Double, cosAngle As Double, rotationAxis As Vector3d, rotationCenter As Point3d) As Transform
            Dim a As Vector3d = rotationAxis
            If Not a.Unitize() Then Return Identity
            Dim s As Double = sinAngle, c As Double = cosAngle, k As Double = 1 - cosAngle
            Dim t As Transform = Identity
            t.M00 = c + k * a.X * a.X : t.M01 = k * a.X * a.Y - s * a.Z : t.M02 = k * a.X * a.Z + s * a.Y
            t.M10 = k * a.Y * a.X + s * a.Z : t.M11 = c + k * a.Y * a.Y : t.M12 = k * a.Y * a.Z - s * a.X
            t.M20 = k * a.Z * a.X - s * a.Y : t.M21 = k * a.Z * a.Y + s * a.X : t.M22 = c + k * a.Z * a.Z
            Dim p As Point3d = rotationCenter
            t.M03 = p.X - (t.M00 * p.X + t.M01 * p.Y + t.M02 * p.Z)
            t.M13 = p.Y - (t.M10 * p.X + t.M11 * p.Y + t.M12 * p.Z)
            t.M23 = p.Z - (t.M20 * p.X + t.M21 * p.Y + t.M22 * p.Z)
            Return t
        End Function
        ''' <summary>Rotation that turns startDirection into endDirection about centre.</summary>
        Public Shared Function Rotation(startDirection As Vector3d, endDirection As Vector3d, rotationCenter As Point3d) As Transform
            Dim a As Vector3d = startDirection, b As Vector3d = endDirection
            If Not a.Unitize() OrElse Not b.Unitize() Then Return Identity
            Dim axis As Vector3d = Vector3d.CrossProduct(a, b)
            Dim s As Double = axis.Length, c As Double = a * b
            If s < GeoMath.ZeroTolerance Then
                If c > 0 Then Return Identity
                axis.PerpendicularTo(a)
                Return Rotation(0, -1, axis, rotationCenter)
            End If
            Return Rotation(s, c, axis, rotationCenter)
        End Function
        Public Shared Function Scale(anchor As Point3d, scaleFactor As Double) As Transform
            Return Scale(New Plane(anchor, Vector3d.XAxis, Vector3d.YAxis), scaleFactor, scaleFactor, scaleFactor)
        End Function
        Public Shared Function Scale(plane As Plane, xScaleFactor As Double, yScaleFactor As Double, zScaleFactor As Double) As Transform
            Dim d As Transform = Identity
            d.M00 = xScaleFactor : d.M11 = yScaleFactor : d.M22 = zScaleFactor
            Return PlaneToPlane(Plane.WorldXY, plane) * d * PlaneToPlane(plane, Plane.WorldXY)
        End Function
        Public Shared Function Mirror(pointOnMirrorPlane As Point3d, normalToMirrorPlane As Vector3d) As Transform
            Dim n As Vector3d = normalToMirrorPlane
            n.Unitize()
            Dim t As Transform = Identity
            Dim d As Double = 2 * (n * New Vector3d(pointOnMirrorPlane))
            For i As Integer = 0 To 2
                For j As Integer = 0 To 2
                    t(i, j) -= 2 * n(i) * n(j)
                Next
                t(i, 3) = d * n(i)
            Next
            Return t
        End Function
        Public Shared Function Mirror(mirrorPlane As Plane) As Transform
            Return Mirror(mirrorPlane.Origin, mirrorPlane.ZAxis)
        End Function
        ''' <summary>Maps plane0 onto plane1 (origin to origin, axes to axes).</summary>
        Public Shared Function PlaneToPlane(plane0 As Plane, plane1 As Plane) As Transform
            Dim a0() As Vector3d = {plane0.XAxis, plane0.YAxis, plane0.ZAxis}
            Dim a1() As Vector3d = {plane1.XAxis, plane1.YAxis, plane1.ZAxis}
            Dim t As Transform = Identity
            For i As Integer = 0 To 2
                For j As Integer = 0 To 2
                    t(i, j) = a1(0)(i) * a0(0)(j) + a1(1)(i) * a0(1)(j) + a1(2)(i) * a0(2)(j)
                Next
            Next
            Dim o As Point3d = t * plane0.Origin
            t.M03 = plane1.Origin.X - o.X : t.M13 = plane1.Origin.Y - o.Y : t.M23 = plane1.Origin.Z - o.Z
            Return t
        End Function
        ''' <summary>Change of basis: coordinates given in plane0 become coordinates in plane1.</summary>
        Public Shared Function ChangeBasis(plane0 As Plane, plane1 As Plane) As Transform
            Return PlaneToPlane(plane1, Plane.WorldXY) * PlaneToPlane(Plane.WorldXY, plane0)
        End Function
        ''' <summary>Parallel projection onto a plane.</summary>
        Public Shared Function PlanarProjection(plane As Plane) As Transform
            Dim n As Vector3d = plane.ZAxis
            Dim t As Transform = Identity
            Dim d As Double = n * New Vector3d(plane.Origin)
            For i As Integer = 0 To 2
                For j As Integer = 0 To 2
                    t(i, j) -= n(i) * n(j)
                Next
                t(i, 3) = d * n(i)
            Next
            Return t
        End Function
        Public Shared Function Multiply(a As Transform, b As Transform) As Transform
            Return a * b
        End Function
        Public Function Transpose() As Transform
            Dim t As New Transform
            For i As Integer = 0 To 15
                t(i Mod 4, i \ 4) = Me(i \ 4, i Mod 4)
            Next
            Return t
        End Function
        Public Function TryGetInverse(ByRef inverseTransform As Transform) As Boolean
            Dim m(3, 7) As Double
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    m(i, j) = Me(i, j)
                Next
                m(i, i + 4) = 1
            Next
            For c As Integer = 0 To 3
                Dim p As Integer = c
                For r As Integer = c + 1 To 3
                    If Math.Abs(m(r, c)) > Math.Abs(m(p, c)) Then p = r
                Next
                If Math.Abs(m(p, c)) < 1.0E-14 Then
                    inverseTransform = ZeroTransformation
                    Return False
                End If
                For j As Integer = 0 To 7
                    Dim tmp As Double = m(c, j) : m(c, j) = m(p, j) : m(p, j) = tmp
                Next
                Dim f As Double = m(c, c)
                For j As Integer = 0 To 7
                    m(c, j) /= f
                Next
                For r As Integer = 0 To 3
                    If r <> c AndAlso m(r, c) <> 0 Then
                        Dim g As Double = m(r, c)
                        For j As Integer = 0 To 7
                            m(r, j) -= g * m(c, j)
                        Next
                    End If
                Next
            Next
            inverseTransform = New Transform
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    inverseTransform(i, j) = m(i, j + 4)
                Next
            Next
            Return True
        End Function
        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is Transform AndAlso Me = DirectCast(obj, Transform)
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return M00.GetHashCode() Xor M11.GetHashCode() Xor M22.GetHashCode() Xor M03.GetHashCode()
        End Function
        Public Shared Operator *(a As Transform, b As Transform) As Transform
            Dim t As New Transform
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    t(i, j) = a(i, 0) * b(0, j) + a(i, 1) * b(1, j) + a(i, 2) * b(2, j) + a(i, 3) * b(3, j)
                Next
            Next
            Return t
        End Operator
        Public Shared Operator *(t As Transform, p As Point3d) As Point3d
            Dim w As Double = t.M30 * p.X + t.M31 * p.Y + t.M32 * p.Z + t.M33
            If w = 0 Then w = 1
            Return New Point3d((t.M00 * p.X + t.M01 * p.Y + t.M02 * p.Z + t.M03) / w,
                               (t.M10 * p.X + t.M11 * p.Y + t.M12 * p.Z + t.M13) / w,
                               (t.M20 * p.X + t.M21 * p.Y + t.M22 * p.Z + t.M23) / w)
        End Operator
        Public Shared Operator *(t As Transform, v As Vector3d) As Vector3d
            Return New Vector3d(t.M00 * v.X + t.M01 * v.Y + t.M02 * v.Z,
                                t.M10 * v.X + t.M11 * v.Y + t.M12 * v.Z,
                                t.M20 * v.X + t.M21 * v.Y + t.M22 * v.Z)
        End Operator
        Public Shared Operator =(a As Transform, b As Transform) As Boolean
            For i As Integer = 0 To 15
                If a(i \ 4, i Mod 4) <> b(i \ 4, i Mod 4) Then Return False
            Next
            Return True
        End Operator
        Public Shared Operator <>(a As Transform, b As Transform) As Boolean
            Return Not a = b
        End Operator
    End Structure

End Namespace
