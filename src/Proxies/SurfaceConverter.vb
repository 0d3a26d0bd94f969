''' <summary>
''' Converts the surface to its NURBS form, or returns Nothing on failure.
''' </summary>
Friend NotInheritable Class SurfaceConverter
    Friend Shared Function ToNurbsSurface(surface As Rhino.Geometry.Surface) As Rhino.Geometry.NurbsSurface
        Return surface.ToNurbsSurface()
    End Function
End Class
