Imports Rhino.Geometry

Partial Public Class Last
    ' The measurement sheet that DrawSheet (Program.vb) reads and fills.
    Public DrawingScale, DimensionType, MarkerLength, MarkerOffsetX, MarkerOffsetY, OffsetX1, OffsetX2, OffsetY1, OffsetY2 As Double
    Public ShowMarker As Boolean
    ''' <summary>
    ''' Point3d is a structure, so an unassigned point reads as the origin (0,0,0), not Nothing, and
    ''' cannot be told apart from a point really placed there. Assigning one copies its coordinates.
    ''' </summary>
    Public OriginPoint, Point1, Point2, Point3, Point4, Point5, Point6, Point7, Point8, Point9, Point10, Point11, Point12, Point13, Point14, Point15 As Point3d
    ''' <summary>
    ''' Length1 to Length28 are plain Doubles that start at 0, so a length that was never filled
    ''' looks the same as a measured zero.
    ''' </summary>
    Public Length1, Length2, Length3, Length4, Length5, Length6, Length7, Length8, Length9, Length10, Length11, Length12, Length13, Length14, Length15, Length16, Length17, Length18, Length19, Length20, Length21, Length22, Length23, Length24, Length25, Length26, Length27, Length28 As Double
    Public Angle1, Angle2, Angle3, Angle4, Angle5, Angle6, Angle7, Angle8, Angle9, Angle10, Angle11, Angle12, Angle13, Angle14 As Double
    ''' <summary>
    ''' There are five radii and five RadiusDimension fields, and fourteen angles and fourteen
    ''' AngleDimension fields. Nothing in this class ties any value to a dimension, though.
    ''' </summary>
    Public Radius1, Radius2, Radius3, Radius4, Radius5 As Double
    ''' <summary>
    ''' NurbsCurve is a reference type, so each curve field stays Nothing until assigned. Anything
    ''' holding the same curve sees changes made through these fields.
    ''' </summary>
    Public Curve1, Curve2, Curve3, Curve4, Curve5, Curve6, Curve7, Curve8, Curve9, Curve10, Curve11, Curve12, Curve13, Curve14, Curve15, Curve16, Curve17 As NurbsCurve
    Public BoundaryCurve, GuideCurve1, GuideCurve2, EdgeCurve1, EdgeCurve2, EdgeCurve3, EdgeCurve4, EdgeCurve5, EdgeCurve6, EdgeCurve7, EdgeCurve8, EdgeCurve9, EdgeCurve10, EdgeCurve11, EdgeCurve12, EdgeCurve13, EdgeCurve14, EdgeCurve15, EdgeCurve16, EdgeCurve17, EdgeCurve18, EdgeCurve19, EdgeCurve20, EdgeCurve21, EdgeCurve22, EdgeCurve23, EdgeCurve24, EdgeCurve25, EdgeCurve26, EdgeCurve27, EdgeCurve28, EdgeCurve29, EdgeCurve30 As NurbsCurve
    ''' <summary>
    ''' The LinearDimension, AngularDimension and RadialDimension fields also start as Nothing, so
    ''' each must be created before its members are used.
    ''' </summary>
    Public Dimension1, Dimension2, Dimension3, Dimension4, Dimension5, Dimension6, Dimension7, Dimension8, Dimension9, Dimension10, Dimension11, Dimension12, Dimension13, Dimension14, Dimension15, Dimension16, Dimension17, Dimension18, Dimension19, Dimension20, Dimension21, Dimension22, Dimension23, Dimension24, Dimension25, Dimension26, Dimension27, Dimension28, Dimension29, Dimension30, Dimension31, Dimension32, Dimension33, Dimension34, Dimension35 As LinearDimension
    Public AngleDimension1, AngleDimension2, AngleDimension3, AngleDimension4, AngleDimension5, AngleDimension6, AngleDimension7, AngleDimension8, AngleDimension9, AngleDimension10, AngleDimension11, AngleDimension12, AngleDimension13, AngleDimension14 As AngularDimension
    Public RadiusDimension1, RadiusDimension2, RadiusDimension3, RadiusDimension4, RadiusDimension5 As RadialDimension
End Class
