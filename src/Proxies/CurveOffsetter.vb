Friend NotInheritable Class CurveOffsetter
    Friend Shared Function Offset(curve As Rhino.Geometry.NurbsCurve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
    Friend Shared Function Rebuild(curve As Rhino.Geometry.NurbsCurve, pointCount As Integer, degree As Integer, preserveTangents As Boolean) As Rhino.Geometry.NurbsCurve
        Return curve.Rebuild(pointCount, degree, preserveTangents)
    End Function
End Class
