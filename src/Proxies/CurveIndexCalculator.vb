''' <summary>
''' Returns how many control points the list holds. The result is a count, not an index.
''' </summary>
Friend NotInheritable Class CurveIndexCalculator
    Friend Shared Function Count(points As Rhino.Geometry.Collections.NurbsCurvePointList) As Integer
        Return points.Count
    End Function
End Class
