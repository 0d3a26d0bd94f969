Friend NotInheritable Class BrepSelector2
    Friend Shared Function [Select](surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function FromSurface(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function ToBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function CreateBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
End Class
