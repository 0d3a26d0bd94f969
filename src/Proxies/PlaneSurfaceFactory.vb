''' <summary>
''' Wraps a surface in a Brep with Brep.CreateFromSurface. ToBrep, CreateBrep, Create and wja all
''' make that identical call, so replacing one with another changes nothing.
''' </summary>
Friend NotInheritable Class PlaneSurfaceFactory
    Friend Shared Function ToBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function CreateBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function Create(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function wja(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
End Class
