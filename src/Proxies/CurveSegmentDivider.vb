''' <summary>
''' Replaces one NURBS control point by index and returns whether the point list accepted it.
''' </summary>
Friend NotInheritable Class CurveSegmentDivider
    Friend Shared Function SetPoint(points As Rhino.Geometry.Collections.NurbsCurvePointList, index As Integer, point As Rhino.Geometry.Point3d) As Boolean
        Return points.SetPoint(index, point)
    End Function
End Class
