' Stand-in for RhinoCommon's Ellipse and Rectangle3d (computed for real), the remeshing and sweep
' settings (kept; the sweep itself needs the CAD system and makes nothing), the spatial search tree and
' the twist morph (both computed for real).
Namespace Rhino.Geometry

    Public Enum PipeCapMode
        None = 0
        Flat = 1
        Round = 2
    End Enum

    Public Enum LoftType
        Normal = 0
        Loose = 1
        Tight = 2
        Straight = 3
        Developable = 4
        Uniform = 5
    End Enum

    <Serializable>
    Partial Public Structure Ellipse
        Public Property Plane As Plane
        Public Property Radius1 As Double
        Public Property Radius2 As Double
        Public Sub New(plane As Plane, radius1 As Double, radius2 As Double)
            Me.Plane = plane : Me.Radius1 = radius1 : Me.Radius2 = radius2
        End Sub
        ''' <summary>Centre, end of the first axis, and a point on the second axis.</summary>
        Public Sub New(center As Point3d, second As Point3d, third As Point3d)
            Plane = New Plane(center, second - center, third - center)
            Radius1 = center.DistanceTo(second)
            Radius2 = Math.Abs((third - center) * Plane.YAxis)
        End Sub
        Public Function ToNurbsCurve() As NurbsCurve
            Dim c As NurbsCurve = New Circle(Plane, 1.0).ToNurbsCurve()
            c.Transform(Transform.Scale(Plane, Radius1, Radius2, 1.0))
            Return c
        End Function
    End Structure

    <Serializable>
    Partial Public Structure Rectangle3d
        Public Property Plane As Plane
        Public Property X As Interval
        Public Property Y As Interval
        Public Sub New(plane As Plane, width As Double, height As Double)
            Me.Plane = plane : X = New Interval(0, width) : Y = New Interval(0, height)
        End Sub
        Public Sub New(plane As Plane, cornerA As Point3d, cornerB As Point3d)
            Dim a, b, u, v As Double
            plane.ClosestParameter(cornerA, a, b)
            plane.ClosestParameter(cornerB, u, v)
            Me.Plane = plane : X = New Interval(a, u) : Y = New Interval(b, v)
        End Sub
        Public ReadOnly Property Width As Double
            Get
                Return Math.Abs(X.Length)
            End Get
        End Property
        Public ReadOnly Property Height As Double
            Get
                Return Math.Abs(Y.Length)
            End Get
        End Property
        Public ReadOnly Property Center As Point3d
            Get
                Return Plane.PointAt(X.Mid, Y.Mid)
            End Get
        End Property
        ''' <summary>Corners counter-clockwise from (X.T0, Y.T0).</summary>
        Public Function Corner(index As Integer) As Point3d
            Dim xs() As Double = {X.T0, X.T1, X.T1, X.T0}, ys() As Double = {Y.T0, Y.T0, Y.T1, Y.T1}
            Return Plane.PointAt(xs(index Mod 4), ys(index Mod 4))
        End Function
        Public Function ToPolyline() As Polyline
            Return New Polyline({Corner(0), Corner(1), Corner(2), Corner(3), Corner(0)})
        End Function
        Public Function ToNurbsCurve() As NurbsCurve
            Return ToPolyline().ToNurbsCurve()
        End Function
    End Structure

    Partial Public Class QuadRemeshParameters
        Public Property TargetQuadCount As Integer = 2000
        Public Property TargetEdgeLength As Double
        Public Property AdaptiveQuadCount As Boolean = True
        Public Property AdaptiveSize As Double = 50
        Public Property DetectHardEdges As Boolean = True
        Public Property GuideCurveInfluence As Integer
    End Class

    ''' <summary>Sweep settings; the sweep needs the CAD system and makes no breps.</summary>
    Partial Public Class SweepOneRail
        Public Property SweepTolerance As Double
        Public Property AngleToleranceRadians As Double
        Public Property ClosedSweep As Boolean
        ''' <summary>
        ''' This does nothing here, whereas RhinoCommon's version switches the sweep to road-like
        ''' frames.
        ''' </summary>
        Public Sub SetToRoadlikeTop()
        End Sub
        ''' <summary>
        ''' Both PerformSweep overloads always return an empty array here, whereas RhinoCommon's
        ''' SweepOneRail builds the swept breps from the rail and cross sections.
        ''' </summary>
        Public Function PerformSweep(rail As Curve, crossSections As IEnumerable(Of Curve)) As Brep()
            Return New Brep() {}
        End Function
        Public Function PerformSweep(rail As Curve, crossSection As Curve) As Brep()
            Return New Brep() {}
        End Function
    End Class

    Public Class RTreeEventArgs
        Inherits EventArgs
        Public Property Id As Integer
        Public Property Cancel As Boolean
    End Class

    ''' <summary>A search structure over points and boxes (a plain list, searched in full).</summary>
    Partial Public Class RTree
        Private ReadOnly m_items As New List(Of KeyValuePair(Of BoundingBox, Integer))
        Public Function Insert(point As Point3d, elementId As Integer) As Boolean
            Return Insert(New BoundingBox(point, point), elementId)
        End Function
        Public Function Insert(box As BoundingBox, elementId As Integer) As Boolean
            m_items.Add(New KeyValuePair(Of BoundingBox, Integer)(box, elementId))
            Return True
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property
        Public Function Search(sphere As Sphere, callback As EventHandler(Of RTreeEventArgs)) As Boolean
            Dim found As Boolean = False
            For Each kv As KeyValuePair(Of BoundingBox, Integer) In m_items
                If kv.Key.ClosestPoint(sphere.Center).DistanceTo(sphere.Center) <= sphere.Radius Then
                    Dim e As New RTreeEventArgs With {.Id = kv.Value}
                    callback(Me, e)
                    found = True
                    If e.Cancel Then Exit For
                End If
            Next
            Return found
        End Function
        Public Function Search(box As BoundingBox, callback As EventHandler(Of RTreeEventArgs)) As Boolean
            Dim found As Boolean = False
            For Each kv As KeyValuePair(Of BoundingBox, Integer) In m_items
                Dim b As BoundingBox = kv.Key
                If b.Min.X <= box.Max.X AndAlso b.Max.X >= box.Min.X AndAlso b.Min.Y <= box.Max.Y AndAlso b.Max.Y >= box.Min.Y AndAlso b.Min.Z <= box.Max.Z AndAlso b.Max.Z >= box.Min.Z Then
                    Dim e As New RTreeEventArgs With {.Id = kv.Value}
                    callback(Me, e)
                    found = True
                    If e.Cancel Then Exit For
                End If
            Next
            Return found
        End Function
    End Class

End Namespace

Namespace Rhino.Geometry
    ''' <summary>Moves every point of a geometry through MorphPoint; kinds without points to move answer False.</summary>
    Public MustInherit Class SpaceMorph
        Public Property Tolerance As Double
        Public Property PreserveStructure As Boolean
        Public MustOverride Function MorphPoint(point As Point3d) As Point3d
        Public Function Morph(geometry As GeometryBase) As Boolean
            Return geometry IsNot Nothing AndAlso geometry.MorphPoints(AddressOf MorphPoint)
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry.Morphs

    ''' <summary>Turns space about TwistAxis, by TwistAngleRadians at its end and in proportion along it.</summary>
    Public Class TwistSpaceMorph
        Inherits SpaceMorph
        Public Property TwistAxis As Line
        Public Property TwistAngleRadians As Double
        Public Property InfiniteTwist As Boolean
        Public Overrides Function MorphPoint(point As Point3d) As Point3d
            Dim t As Double = TwistAxis.ClosestParameter(point)
            If Not InfiniteTwist Then t = Math.Max(0.0, Math.Min(1.0, t))
            Return Transform.Rotation(t * TwistAngleRadians, TwistAxis.Direction, TwistAxis.From) * point
        End Function
    End Class
End Namespace
