''' <summary>
''' Returns the NURBS surface's control point grid for reading or editing.
''' </summary>
Friend NotInheritable Class SurfaceAccessor
    Friend Shared Function GetPoints(surface As Rhino.Geometry.NurbsSurface) As Rhino.Geometry.Collections.NurbsSurfacePointList
        Return surface.Points
    End Function
End Class
