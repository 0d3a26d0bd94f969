''' <summary>
''' Pulls positional data from three sources: the Point3d location of a curve control point, the
''' HeelQuadrantLocalPlane of a Bottom, and a NURBS surface control point chosen by its u and v grid
''' indices. Within each class the differently named functions return the same value.
''' </summary>
Friend NotInheritable Class ControlPointReader2
    Friend Shared Function GetLocation(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
    Friend Shared Function ReadLocation(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
    Friend Shared Function Location(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
End Class
''' <summary>
''' All four functions read HeelQuadrantLocalPlane of the given Bottom and nothing else.
''' </summary>
Friend NotInheritable Class ControlPointReader3
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelQuadrantLocalPlane
    End Function
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelQuadrantLocalPlane
    End Function
    Friend Shared Function GetPlane(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelQuadrantLocalPlane
    End Function
    Friend Shared Function GetBottomPlane(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelQuadrantLocalPlane
    End Function
End Class
Friend NotInheritable Class ControlPointReader
    ''' <summary>
    ''' The Boolean comes straight from GetPoint and reports whether the lookup at (u, v) succeeded;
    ''' point is only meaningful when it is True.
    ''' </summary>
    Friend Shared Function GetPoint(points As Rhino.Geometry.Collections.NurbsSurfacePointList, u As Integer, v As Integer, ByRef point As Rhino.Geometry.Point3d) As Boolean
        Return points.GetPoint(u, v, point)
    End Function
End Class
