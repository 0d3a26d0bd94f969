''' <summary>
''' Rebuilds curves and offsets surfaces. Every method of CurveOffsetter calls Curve.Rebuild, Offset
''' included, so none of them offsets anything. Each returns a new NURBS curve with pointCount
''' control points of the given degree. CurveOffsetter2 offsets a surface by distance, and its three
''' methods make the same call.
''' </summary>
Friend NotInheritable Class CurveOffsetter
    ''' <summary>
    ''' Example: pointCount 10 and degree 3 give a cubic NURBS curve with 10 control points. With
    ''' preserveTangents True, the end tangents of the input are kept.
    ''' </summary>
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
    Friend Shared Function Rebuild(curve As Rhino.Geometry.Curve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
    Friend Shared Function tmw(curve As Rhino.Geometry.Curve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
    Friend Shared Function Apply(curve As Rhino.Geometry.Curve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
End Class
Friend NotInheritable Class CurveOffsetter2
    ''' <summary>
    ''' distance is measured along the surface normal, so its sign picks the side the new surface
    ''' lands on. tolerance limits how far the result may stray from the exact offset.
    ''' </summary>
    Friend Shared Function Offset(surface As Rhino.Geometry.Surface, distance As Double, tolerance As Double) As Rhino.Geometry.Surface
        Return surface.Offset(distance, tolerance)
    End Function
    Friend Shared Function Invoke(surface As Rhino.Geometry.Surface, distance As Double, tolerance As Double) As Rhino.Geometry.Surface
        Return surface.Offset(distance, tolerance)
    End Function
    Friend Shared Function umt(surface As Rhino.Geometry.Surface, distance As Double, tolerance As Double) As Rhino.Geometry.Surface
        Return surface.Offset(distance, tolerance)
    End Function
End Class
