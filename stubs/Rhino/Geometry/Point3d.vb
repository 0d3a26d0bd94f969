' Stand-in for RhinoCommon's Rhino.Geometry points and vectors: plain value types that compute for real.
Namespace Rhino.Geometry

    <Serializable>
    Partial Public Structure Point3d
        Public X As Double, Y As Double, Z As Double
        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Sub New(p As Point3d)
            X = p.X : Y = p.Y : Z = p.Z
        End Sub
        Public Sub New(v As Vector3d)
            X = v.X : Y = v.Y : Z = v.Z
        End Sub
        Public Sub New(p As Point3f)
            X = p.X : Y = p.Y : Z = p.Z
        End Sub
        Public Shared ReadOnly Property Origin As Point3d
            Get
                Return New Point3d(0, 0, 0)
            End Get
        End Property
        Public Shared ReadOnly Property Unset As Point3d
            Get
                Return New Point3d(GeoMath.UnsetValue, GeoMath.UnsetValue, GeoMath.UnsetValue)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return GeoMath.IsValidDouble(X) AndAlso GeoMath.IsValidDouble(Y) AndAlso GeoMath.IsValidDouble(Z)
            End Get
        End Property
        Default Public Property Item(index As Integer) As Double
            Get
                ' Any index other than 0 or 1 reads Z in this stub, so 3, -1 or 99 all give Z,
                ' unlike RhinoCommon, which throws IndexOutOfRangeException for an index outside 0
                ' to 2.
                Return If(index = 0, X, If(index = 1, Y, Z))
            End Get
            Set(value As Double)
                ' Any index other than 0 or 1 writes Z in this stub, unlike RhinoCommon, which
                ' throws IndexOutOfRangeException for an index outside 0 to 2.
                If index = 0 Then X = value Else If index = 1 Then Y = value Else Z = value
            End Set
        End Property
        Public Function DistanceTo(other As Point3d) As Double
            Return Math.Sqrt(DistanceToSquared(other))
        End Function
        Public Function DistanceToSquared(other As Point3d) As Double
            If Not IsValid OrElse Not other.IsValid Then Return 0
            Return (X - other.X) ^ 2 + (Y - other.Y) ^ 2 + (Z - other.Z) ^ 2
        End Function
        Public Sub Transform(xform As Transform)
            Dim p As Point3d = xform * Me
            X = p.X : Y = p.Y : Z = p.Z
        End Sub
        Public Sub Interpolate(pA As Point3d, pB As Point3d, t As Double)
            Dim p As Point3d = pA + (pB - pA) * t
            X = p.X : Y = p.Y : Z = p.Z
        End Sub
        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is Point3d AndAlso Me = DirectCast(obj, Point3d)
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return X.GetHashCode() Xor (Y.GetHashCode() << 2) Xor (Z.GetHashCode() >> 2)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1},{2}", X, Y, Z)
        End Function
        Public Shared Function Add(a As Point3d, b As Point3d) As Point3d
            Return a + b
        End Function
        Public Shared Function Add(a As Point3d, b As Vector3d) As Point3d
            Return a + b
        End Function
        Public Shared Function Subtract(a As Point3d, b As Point3d) As Vector3d
            Return a - b
        End Function
        Public Shared Function Subtract(a As Point3d, b As Vector3d) As Point3d
            Return a - b
        End Function
        Public Shared Function Multiply(p As Point3d, t As Double) As Point3d
            Return p * t
        End Function
        Public Shared Function Divide(p As Point3d, t As Double) As Point3d
            Return p / t
        End Function
        Public Shared Operator +(a As Point3d, b As Point3d) As Point3d
            Return New Point3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator +(a As Point3d, b As Vector3d) As Point3d
            Return New Point3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator +(a As Vector3d, b As Point3d) As Point3d
            Return New Point3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator -(a As Point3d, b As Point3d) As Vector3d
            Return New Vector3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator
        Public Shared Operator -(a As Point3d, b As Vector3d) As Point3d
            Return New Point3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator
        Public Shared Operator -(a As Point3d) As Point3d
            Return New Point3d(-a.X, -a.Y, -a.Z)
        End Operator
        Public Shared Operator *(p As Point3d, t As Double) As Point3d
            Return New Point3d(p.X * t, p.Y * t, p.Z * t)
        End Operator
        Public Shared Operator *(t As Double, p As Point3d) As Point3d
            Return New Point3d(p.X * t, p.Y * t, p.Z * t)
        End Operator
        Public Shared Operator /(p As Point3d, t As Double) As Point3d
            Return New Point3d(p.X / t, p.Y / t, p.Z / t)
        End Operator
        Public Shared Operator =(a As Point3d, b As Point3d) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y AndAlso a.Z = b.Z
        End Operator
        Public Shared Operator <>(a As Point3d, b As Point3d) As Boolean
            Return Not a = b
        End Operator
        Public Shared Narrowing Operator CType(v As Vector3d) As Point3d
            Return New Point3d(v.X, v.Y, v.Z)
        End Operator
        Public Shared Widening Operator CType(p As Point3f) As Point3d
            Return New Point3d(p.X, p.Y, p.Z)
        End Operator
    End Structure

    <Serializable>
    Partial Public Structure Point3f
        Public X As Single, Y As Single, Z As Single
        Public Sub New(x As Single, y As Single, z As Single)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Function DistanceTo(other As Point3f) As Double
            Return CType(Me, Point3d).DistanceTo(other)
        End Function
        Public Sub Transform(xform As Transform)
            Dim p As Point3d = xform * CType(Me, Point3d)
            X = CSng(p.X) : Y = CSng(p.Y) : Z = CSng(p.Z)
        End Sub
        Public Overrides Function ToString() As String
            Return CType(Me, Point3d).ToString()
        End Function
        Public Shared Narrowing Operator CType(p As Point3d) As Point3f
            Return New Point3f(CSng(p.X), CSng(p.Y), CSng(p.Z))
        End Operator
    End Structure

    <Serializable>
    Partial Public Structure Point2d
        Public X As Double, Y As Double
        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub
        Public Function DistanceTo(other As Point2d) As Double
            Return Math.Sqrt((X - other.X) ^ 2 + (Y - other.Y) ^ 2)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1}", X, Y)
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Vector3d
        Public X As Double, Y As Double, Z As Double
        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Sub New(p As Point3d)
            X = p.X : Y = p.Y : Z = p.Z
        End Sub
        Public Sub New(v As Vector3d)
            X = v.X : Y = v.Y : Z = v.Z
        End Sub
        Public Sub New(v As Vector3f)
            X = v.X : Y = v.Y : Z = v.Z
        End Sub
        Public Shared ReadOnly Property XAxis As Vector3d
            Get
                Return New Vector3d(1, 0, 0)
            End Get
        End Property
        Public Shared ReadOnly Property YAxis As Vector3d
            Get
                Return New Vector3d(0, 1, 0)
            End Get
        End Property
        Public Shared ReadOnly Property ZAxis As Vector3d
            Get
                Return New Vector3d(0, 0, 1)
            End Get
        End Property
        Public Shared ReadOnly Property Zero As Vector3d
            Get
                Return New Vector3d(0, 0, 0)
            End Get
        End Property
        Public Shared ReadOnly Property Unset As Vector3d
            Get
                Return New Vector3d(GeoMath.UnsetValue, GeoMath.UnsetValue, GeoMath.UnsetValue)
            End Get
        End Property
        Default Public Property Item(index As Integer) As Double
            Get
                ' Any index other than 0 or 1 reads Z in this stub, unlike RhinoCommon, which
                ' throws IndexOutOfRangeException for an index outside 0 to 2.
                Return If(index = 0, X, If(index = 1, Y, Z))
            End Get
            Set(value As Double)
                ' Any index other than 0 or 1 writes Z in this stub, unlike RhinoCommon, which
                ' throws IndexOutOfRangeException for an index outside 0 to 2.
                If index = 0 Then X = value Else If index = 1 Then Y = value Else Z = value
            End Set
        End Property
        Public ReadOnly Property Length As Double
            Get
                Return If(IsValid, Math.Sqrt(X * X + Y * Y + Z * Z), 0.0)
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return GeoMath.IsValidDouble(X) AndAlso GeoMath.IsValidDouble(Y) AndAlso GeoMath.IsValidDouble(Z)
            End Get
        End Property
        Public ReadOnly Property IsUnitVector As Boolean
            Get
                Return Math.Abs(Length - 1) <= 1.0E-8
            End Get
        End Property
        Public Function Unitize() As Boolean
            Dim l As Double = Length
            If l <= 0 OrElse Not IsValid Then Return False
            X /= l : Y /= l : Z /= l
            Return True
        End Function
        Public Function Reverse() As Boolean
            If Not IsValid Then Return False
            X = -X : Y = -Y : Z = -Z
            Return True
        End Function
        Public Sub Transform(xform As Transform)
            Dim v As Vector3d = xform * Me
            X = v.X : Y = v.Y : Z = v.Z
        End Sub
        Public Function Rotate(angleRadians As Double, rotationAxis As Vector3d) As Boolean
            If Not rotationAxis.Unitize() Then Return False
            Transform(Geometry.Transform.Rotation(angleRadians, rotationAxis, Point3d.Origin))
            Return True
        End Function
        ''' <summary>Sets this vector perpendicular to other, as openNURBS does.</summary>
        Public Function PerpendicularTo(other As Vector3d) As Boolean
            Dim a, b As Double
            Dim i, j, k As Integer
            Dim ax As Double = Math.Abs(other.X), ay As Double = Math.Abs(other.Y), az As Double = Math.Abs(other.Z)
            If ay > ax Then
                If az > ay Then
                    i = 2 : j = 1 : k = 0 : a = other.Z : b = -other.Y
                ElseIf az >= ax Then
                    i = 1 : j = 2 : k = 0 : a = other.Y : b = -other.Z
                Else
                    i = 1 : j = 0 : k = 2 : a = other.Y : b = -other.X
                End If
            ElseIf az > ax Then
                i = 2 : j = 0 : k = 1 : a = other.Z : b = -other.X
            ElseIf az > ay Then
                i = 0 : j = 2 : k = 1 : a = other.X : b = -other.Z
            Else
                i = 0 : j = 1 : k = 2 : a = other.X : b = -other.Y
            End If
            Me(i) = b : Me(j) = a : Me(k) = 0
            Return a <> 0
        End Function
        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is Vector3d AndAlso Me = DirectCast(obj, Vector3d)
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return X.GetHashCode() Xor (Y.GetHashCode() << 2) Xor (Z.GetHashCode() >> 2)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1},{2}", X, Y, Z)
        End Function
        Public Shared Function CrossProduct(a As Vector3d, b As Vector3d) As Vector3d
            Return New Vector3d(a.Y * b.Z - a.Z * b.Y, a.Z * b.X - a.X * b.Z, a.X * b.Y - a.Y * b.X)
        End Function
        Public Shared Function VectorAngle(a As Vector3d, b As Vector3d) As Double
            If Not a.Unitize() OrElse Not b.Unitize() Then Return GeoMath.UnsetValue
            Return Math.Acos(Math.Max(-1.0, Math.Min(1.0, a * b)))
        End Function
        ''' <summary>Signed angle from a to b, measured in the plane (0 to 2 pi).</summary>
        Public Shared Function VectorAngle(a As Vector3d, b As Vector3d, plane As Plane) As Double
            Dim x1 As Double = a * plane.XAxis, y1 As Double = a * plane.YAxis
            Dim x2 As Double = b * plane.XAxis, y2 As Double = b * plane.YAxis
            Dim ang As Double = Math.Atan2(y2, x2) - Math.Atan2(y1, x1)
            If ang < 0 Then ang += 2 * Math.PI
            Return ang
        End Function
        Public Shared Function Add(a As Vector3d, b As Vector3d) As Vector3d
            Return a + b
        End Function
        Public Shared Function Subtract(a As Vector3d, b As Vector3d) As Vector3d
            Return a - b
        End Function
        Public Shared Function Multiply(a As Vector3d, t As Double) As Vector3d
            Return a * t
        End Function
        Public Shared Function Multiply(t As Double, a As Vector3d) As Vector3d
            Return a * t
        End Function
        Public Shared Function Multiply(a As Vector3d, b As Vector3d) As Double
            Return a * b
        End Function
        Public Shared Function Divide(a As Vector3d, t As Double) As Vector3d
            Return a / t
        End Function
        Public Shared Function Negate(a As Vector3d) As Vector3d
            Return -a
        End Function
        Public Shared Operator +(a As Vector3d, b As Vector3d) As Vector3d
            Return New Vector3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator -(a As Vector3d, b As Vector3d) As Vector3d
            Return New Vector3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator
        Public Shared Operator -(a As Vector3d) As Vector3d
            Return New Vector3d(-a.X, -a.Y, -a.Z)
        End Operator
        Public Shared Operator *(a As Vector3d, b As Vector3d) As Double
            Return a.X * b.X + a.Y * b.Y + a.Z * b.Z
        End Operator
        Public Shared Operator *(a As Vector3d, t As Double) As Vector3d
            Return New Vector3d(a.X * t, a.Y * t, a.Z * t)
        End Operator
        Public Shared Operator *(t As Double, a As Vector3d) As Vector3d
            Return New Vector3d(a.X * t, a.Y * t, a.Z * t)
        End Operator
        Public Shared Operator /(a As Vector3d, t As Double) As Vector3d
            Return New Vector3d(a.X / t, a.Y / t, a.Z / t)
        End Operator
        Public Shared Operator =(a As Vector3d, b As Vector3d) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y AndAlso a.Z = b.Z
        End Operator
        Public Shared Operator <>(a As Vector3d, b As Vector3d) As Boolean
            Return Not a = b
        End Operator
        Public Shared Narrowing Operator CType(p As Point3d) As Vector3d
            Return New Vector3d(p.X, p.Y, p.Z)
        End Operator
        Public Shared Widening Operator CType(v As Vector3f) As Vector3d
            Return New Vector3d(v.X, v.Y, v.Z)
        End Operator
    End Structure

    <Serializable>
    Partial Public Structure Vector3f
        Public X As Single, Y As Single, Z As Single
        Public Sub New(x As Single, y As Single, z As Single)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Shared Narrowing Operator CType(v As Vector3d) As Vector3f
            Return New Vector3f(CSng(v.X), CSng(v.Y), CSng(v.Z))
        End Operator
    End Structure

End Namespace

Namespace Rhino.Geometry
    ''' <summary>The constants of Rhino.RhinoMath the geometry needs, kept here so this namespace builds alone.</summary>
    Friend Module GeoMath
        Public Const UnsetValue As Double = -1.23432101234321E+308
        Public Const ZeroTolerance As Double = 2.3283064365386963E-10
        Public Const DefaultAngleTolerance As Double = Math.PI / 180.0
        Public Function IsValidDouble(x As Double) As Boolean
            Return x <> UnsetValue AndAlso Not Double.IsNaN(x) AndAlso Not Double.IsInfinity(x)
        End Function
    End Module
End Namespace
