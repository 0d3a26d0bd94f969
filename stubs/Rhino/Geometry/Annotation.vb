' Stand-in for RhinoCommon's annotations: dimensions keep their plane, points and text, and measure
' their value for real.
Namespace Rhino.Geometry

    Public Enum AnnotationType
        Unset = 0
        Aligned = 1
        Angular = 2
        Diameter = 3
        Radius = 4
        Rotated = 5
        Ordinate = 6
        ArcLen = 7
        CenterMark = 8
        Text = 9
        Leader = 10
        Angular3pt = 11
    End Enum

    <Serializable>
    Partial Public MustInherit Class AnnotationBase
        Inherits GeometryBase
        Public Property Plane As Plane = Plane.WorldXY
        Public Property Text As String = ""
        ''' <summary>
        ''' Only the plane is transformed, so points kept in plane coordinates move with it, but an
        ''' AngularDimension's Arc, and with it its value and bounding points, stays where it was,
        ''' whereas RhinoCommon moves the whole annotation.
        ''' </summary>
        Public Overrides Function Transform(xform As Transform) As Boolean
            Dim p As Plane = Plane
            Dim ok As Boolean = p.Transform(xform)
            Plane = p
            Return ok
        End Function
    End Class

    <Serializable>
    Partial Public MustInherit Class Dimension
        Inherits AnnotationBase
        Public MustOverride ReadOnly Property NumericValue As Double
    End Class

    <Serializable>
    Partial Public Class LinearDimension
        Inherits Dimension
        Public Property ExtensionLine1End As Point2d
        Public Property ExtensionLine2End As Point2d
        Public Property DimensionLinePoint As Point2d
        Public Sub New()
        End Sub
        Public Sub New(dimensionPlane As Plane, extensionLine1End As Point2d, extensionLine2End As Point2d, pointOnDimensionLine As Point2d)
            Plane = dimensionPlane : Me.ExtensionLine1End = extensionLine1End : Me.ExtensionLine2End = extensionLine2End : DimensionLinePoint = pointOnDimensionLine
        End Sub
        ''' <summary>Distance between the extension points along the plane's X axis.</summary>
        Public Overrides ReadOnly Property NumericValue As Double
            Get
                Return Math.Abs(ExtensionLine2End.X - ExtensionLine1End.X)
            End Get
        End Property
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {ExtensionLine1End, ExtensionLine2End, DimensionLinePoint}.Select(Function(p) Plane.PointAt(p.X, p.Y))
        End Function
    End Class

    <Serializable>
    Partial Public Class AngularDimension
        Inherits Dimension
        Public Property Arc As Arc
        Public Property Offset As Double
        Public Sub New()
        End Sub
        Public Sub New(arc As Arc, offset As Double)
            Me.Arc = arc : Me.Offset = offset : Plane = arc.Plane
        End Sub
        ''' <summary>The arc's angle in degrees.</summary>
        Public Overrides ReadOnly Property NumericValue As Double
            Get
                Return Arc.Angle * 180.0 / Math.PI
            End Get
        End Property
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {Arc.StartPoint, Arc.MidPoint, Arc.EndPoint}
        End Function
    End Class

    <Serializable>
    Partial Public Class RadialDimension
        Inherits Dimension
        Public Property CenterPoint As Point2d
        Public Property RadiusPoint As Point2d
        Public Property DimensionLinePoint As Point2d
        Public Property AnnotationType As AnnotationType = AnnotationType.Radius
        Public Sub New()
        End Sub
        ''' <summary>The points are given in world space and kept in the plane's coordinates (the style is not kept).</summary>
        Public Shared Function Create(dimStyle As Object, dimType As AnnotationType, plane As Plane, centerPoint As Point3d, radiusPoint As Point3d, dimLinePoint As Point3d) As RadialDimension
            Dim to2d As Func(Of Point3d, Point2d) = Function(p)
                                                         Dim u, v As Double
                                                         plane.ClosestParameter(p, u, v)
                                                         Return New Point2d(u, v)
                                                     End Function
            Return New RadialDimension With {.Plane = plane, .AnnotationType = dimType, .CenterPoint = to2d(centerPoint), .RadiusPoint = to2d(radiusPoint), .DimensionLinePoint = to2d(dimLinePoint)}
        End Function
        Public Overrides ReadOnly Property NumericValue As Double
            Get
                Return CenterPoint.DistanceTo(RadiusPoint) * If(AnnotationType = AnnotationType.Diameter, 2, 1)
            End Get
        End Property
        ''' <summary>
        ''' The dimension-line point and the text are left out of the box here, unlike RhinoCommon,
        ''' whose bounding box covers the drawn dimension.
        ''' </summary>
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {CenterPoint, RadiusPoint}.Select(Function(p) Plane.PointAt(p.X, p.Y))
        End Function
    End Class

    <Serializable>
    Partial Public Class TextEntity
        Inherits AnnotationBase
        ''' <summary>A text on plane (the style, wrapping and rotation are not kept).</summary>
        Public Shared Function Create(text As String, plane As Plane, style As Object, wrapped As Boolean, rectWidth As Double, rotationRadians As Double) As TextEntity
            Return New TextEntity With {.Text = text, .Plane = plane}
        End Function
        Friend Overrides Function BoundingPoints() As IEnumerable(Of Point3d)
            Return {Plane.Origin}
        End Function
    End Class

End Namespace
