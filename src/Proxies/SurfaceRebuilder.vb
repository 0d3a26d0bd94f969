Friend NotInheritable Class SurfaceRebuilder
    Friend Shared Function Rebuild(surface As Rhino.Geometry.Surface, uDegree As Integer, vDegree As Integer, uPointCount As Integer, vPointCount As Integer) As Rhino.Geometry.NurbsSurface
        Return surface.Rebuild(uDegree, vDegree, uPointCount, vPointCount)
    End Function
End Class
