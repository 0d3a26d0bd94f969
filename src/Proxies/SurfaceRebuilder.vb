''' <summary>
''' Rebuilds the surface as a NURBS surface with the given degrees and control point counts, e.g.
''' degree 3 with 4 by 4 points.
''' </summary>
Friend NotInheritable Class SurfaceRebuilder
    Friend Shared Function Rebuild(ByVal surface As Rhino.Geometry.Surface, ByVal uDegree As Integer, ByVal vDegree As Integer, ByVal uPointCount As Integer, ByVal vPointCount As Integer) As Rhino.Geometry.NurbsSurface
        Return surface.Rebuild(uDegree, vDegree, uPointCount, vPointCount)
    End Function
End Class
