''' <summary>
''' Four classes wrap RhinoCommon splitting and intersection of a curve: at one parameter, at
''' several parameters, against a brep, and against a surface.
''' </summary>
Friend NotInheritable Class CurveSplitter
    ''' <summary>
    ''' Curve.Split(t) returns the pieces on either side of t, or Nothing if the split fails.
    ''' </summary>
    Friend Shared Function SplitAt(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Curve()
        Return curve.Split(t)
    End Function
End Class
Friend NotInheritable Class CurveSplitter2
    ''' <summary>
    ''' Splits at every parameter in t in one call; on an open curve, two interior parameters give
    ''' three pieces.
    ''' </summary>
    Friend Shared Function Split(curve As Rhino.Geometry.Curve, t As IEnumerable(Of Double)) As Rhino.Geometry.Curve()
        Return curve.Split(t)
    End Function
End Class
Friend NotInheritable Class CurveSplitter4
    ''' <summary>
    ''' Intersect, tzv and Split have the same body. CurveBrep fills both ByRef arrays, with overlap
    ''' segments and with single hit points, and returns False on failure.
    ''' </summary>
    Friend Shared Function Intersect(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, tolerance As Double, ByRef overlapCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.CurveBrep(curve, brep, tolerance, overlapCurves, intersectionPoints)
    End Function
    Friend Shared Function tzv(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, tolerance As Double, ByRef overlapCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.CurveBrep(curve, brep, tolerance, overlapCurves, intersectionPoints)
    End Function
    Friend Shared Function Split(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, tolerance As Double, ByRef overlapCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.CurveBrep(curve, brep, tolerance, overlapCurves, intersectionPoints)
    End Function
End Class
Friend NotInheritable Class CurveSplitter3
    ''' <summary>
    ''' Splits the curve wherever the surface cuts it, within the tolerance.
    ''' </summary>
    Friend Shared Function Split(curve As Rhino.Geometry.Curve, cutter As Rhino.Geometry.Surface, tolerance As Double) As Rhino.Geometry.Curve()
        Return curve.Split(cutter, tolerance)
    End Function
End Class
