' Stand-in for RhinoCommon's Rhino.Runtime.CommonObject and Rhino.Geometry.GeometryBase: user strings,
' bounding boxes and transforms from the points each kind of geometry keeps; copies and JSON through
' .NET serialization.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Rhino.Runtime
    <Serializable>
    Public MustInherit Class CommonObject
        Implements IDisposable
        ''' <summary>
        ''' Always true in this stub, whereas RhinoCommon asks the native object whether it is
        ''' valid.
        ''' </summary>
        Public Overridable ReadOnly Property IsValid As Boolean
            Get
                Return True
            End Get
        End Property
        ''' <summary>
        ''' Does nothing here, while RhinoCommon's Dispose frees the native object behind the
        ''' wrapper.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
        ''' <summary>The JSON the host writes: a version header and the object's data in base64.</summary>
        Public Function ToJSON(options As Object) As String
            ' The options argument is ignored and the header numbers are fixed; the data field
            ' holds a .NET binary-formatter stream of this object, not the openNURBS archive that
            ' RhinoCommon writes.
            Using ms As New MemoryStream()
                Dim bf As New BinaryFormatter()
                bf.Serialize(ms, Me)
                Return "{""version"":10000,""archive3dm"":70,""opennurbs"":-1,""data"":""" & Convert.ToBase64String(ms.ToArray()) & """}"
            End Using
        End Function
        Public Shared Function FromJSON(json As String) As CommonObject
            If String.IsNullOrEmpty(json) Then Return Nothing
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(json, """data""\s*:\s*""([^""]*)""")
            If Not m.Success Then Return Nothing
            Try
                Using ms As New MemoryStream(Convert.FromBase64String(m.Groups(1).Value))
                    Return TryCast(New BinaryFormatter().Deserialize(ms), CommonObject)
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>A deep copy through serialization.</summary>
        Friend Function DeepCopy() As CommonObject
            Using ms As New MemoryStream()
                Dim bf As New BinaryFormatter()
                bf.Serialize(ms, Me)
                ms.Position = 0
                Return DirectCast(bf.Deserialize(ms), CommonObject)
            End Using
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    <Serializable>
    Partial Public MustInherit Class GeometryBase
        Inherits Rhino.Runtime.CommonObject
        Private m_userStrings As New Dictionary(Of String, String)

        ''' <summary>The points that bound this geometry (exact for points, lines and polylines, sampled for curves).</summary>
        Friend Overridable Function BoundingPoints() As IEnumerable(Of Point3d)
            Return New Point3d() {}
        End Function
        ''' <summary>Moves each point the geometry keeps through f (for space morphs); False when it keeps none.</summary>
        Friend Overridable Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            Return False
        End Function
        ''' <summary>Moves every point the geometry keeps.</summary>
        Public Overridable Function Transform(xform As Transform) As Boolean
            ' Types that don't override this report failure and stay where they are, unlike
            ' RhinoCommon, where the native geometry itself is transformed.
            Return False
        End Function
        Public Function Translate(translationVector As Vector3d) As Boolean
            Return Transform(Geometry.Transform.Translation(translationVector))
        End Function
        Public Function Translate(x As Double, y As Double, z As Double) As Boolean
            Return Transform(Geometry.Transform.Translation(x, y, z))
        End Function
        Public Function Rotate(angleRadians As Double, rotationAxis As Vector3d, rotationCenter As Point3d) As Boolean
            Return Transform(Geometry.Transform.Rotation(angleRadians, rotationAxis, rotationCenter))
        End Function
        Public Function Scale(scaleFactor As Double) As Boolean
            Return Transform(Geometry.Transform.Scale(Point3d.Origin, scaleFactor))
        End Function
        Public Overridable Function Duplicate() As GeometryBase
            Return DirectCast(DeepCopy(), GeometryBase)
        End Function
        Public Function GetBoundingBox(accurate As Boolean) As BoundingBox
            ' The accurate argument is ignored, so both settings give the same box, while
            ' RhinoCommon may return a looser box when it is false.
            Return New BoundingBox(BoundingPoints())
        End Function
        Public Function GetBoundingBox(xform As Transform) As BoundingBox
            Return New BoundingBox(BoundingPoints(), xform)
        End Function
        ''' <summary>The box aligned with plane, in plane coordinates.</summary>
        Public Function GetBoundingBox(plane As Plane) As BoundingBox
            Return New BoundingBox(BoundingPoints(), Geometry.Transform.ChangeBasis(Plane.WorldXY, plane))
        End Function
        Public Function GetBoundingBox(plane As Plane, ByRef worldBox As Box) As BoundingBox
            Dim b As BoundingBox = GetBoundingBox(plane)
            worldBox = New Box(plane, b)
            Return b
        End Function
        Public Function SetUserString(key As String, value As String) As Boolean
            If key Is Nothing Then Return False
            If value Is Nothing Then m_userStrings.Remove(key) Else m_userStrings(key) = value
            Return True
        End Function
        Public Function GetUserString(key As String) As String
            Dim v As String = Nothing
            If key IsNot Nothing Then m_userStrings.TryGetValue(key, v)
            Return v
        End Function
    End Class

    ''' <summary>A point object.</summary>
    <Serializable>
    Partial Public Class Point
        Inherits GeometryBase
        Public Property Location As Point3d
        Public Sub New(location As Point3d)
            Me.Location = location
        End Sub
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {Location}
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Location = xform * Location
            Return True
        End Function
        Friend Overrides Function MorphPoints(f As Func(Of Point3d, Point3d)) As Boolean
            Location = f(Location)
            Return True
        End Function
    End Class

    <Serializable>
    Partial Public Class TextDot
        Inherits GeometryBase
        Public Property Point As Point3d
        Public Property Text As String
        Public Sub New(text As String, location As Point3d)
            Me.Text = text : Point = location
        End Sub
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {Point}
        End Function
        Public Overrides Function Transform(xform As Transform) As Boolean
            Point = xform * Point
            Return True
        End Function
    End Class
End Namespace
