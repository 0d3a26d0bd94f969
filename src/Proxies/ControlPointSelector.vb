''' <summary>
''' Returns the Points collection of a NURBS curve; the four shared functions are interchangeable
''' and hand back the same list. Nothing is cached between calls, since each reads the curve's
''' property afresh.
''' </summary>
Friend NotInheritable Class ControlPointSelector
    Friend Shared Function [Select](ByVal curve As Rhino.Geometry.NurbsCurve) As Rhino.Geometry.Collections.NurbsCurvePointList
        Return curve.Points
    End Function
    Friend Shared Function Points(ByVal curve As Rhino.Geometry.NurbsCurve) As Rhino.Geometry.Collections.NurbsCurvePointList
        Return curve.Points
    End Function
    Friend Shared Function GetPoints(ByVal curve As Rhino.Geometry.NurbsCurve) As Rhino.Geometry.Collections.NurbsCurvePointList
        Return curve.Points
    End Function
    Friend Shared Function SelectPoints(ByVal curve As Rhino.Geometry.NurbsCurve) As Rhino.Geometry.Collections.NurbsCurvePointList
        Return curve.Points
    End Function
End Class
