''' <summary>
''' Reads one control point from a NURBS curve's point list by index, under four names that behave
''' identically, and measures the straight-line distance between two points; the two classes share
''' no state.
''' </summary>
Friend NotInheritable Class ControlPointFinder2
    Friend Shared Function GetAt(ByVal points As Rhino.Geometry.Collections.NurbsCurvePointList, ByVal index As Integer) As Rhino.Geometry.ControlPoint
        Return points(index)
    End Function
    Friend Shared Function Find(ByVal points As Rhino.Geometry.Collections.NurbsCurvePointList, ByVal index As Integer) As Rhino.Geometry.ControlPoint
        Return points(index)
    End Function
    Friend Shared Function GetItem(ByVal points As Rhino.Geometry.Collections.NurbsCurvePointList, ByVal index As Integer) As Rhino.Geometry.ControlPoint
        Return points(index)
    End Function
    Friend Shared Function GetPoint(ByVal points As Rhino.Geometry.Collections.NurbsCurvePointList, ByVal index As Integer) As Rhino.Geometry.ControlPoint
        Return points(index)
    End Function
End Class
Friend NotInheritable Class ControlPointFinder
    ''' <summary>
    ''' Euclidean distance between the two points; for (0,0,0) and (3,4,0) the result is 5.
    ''' </summary>
    Friend Shared Function DistanceTo(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Double
        Return a.DistanceTo(b)
    End Function
End Class
