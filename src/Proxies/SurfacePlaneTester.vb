''' <summary>
''' Reports whether the surface is planar, writing its plane into the ByRef argument.
''' </summary>
Friend NotInheritable Class SurfacePlaneTester
    Friend Shared Function Test(surface As Rhino.Geometry.Surface, ByRef plane As Rhino.Geometry.Plane) As Boolean
        Return surface.TryGetPlane(plane)
    End Function
End Class
