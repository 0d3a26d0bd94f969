''' <summary>
''' Holds two unrelated helpers. BrepSelector2 wraps a surface into a brep with
''' Brep.CreateFromSurface under seven interchangeable method names. BrepSelector reads the
''' ShowSurfacesWhenUpdating setting from a DocumentSettings object.
''' </summary>
Friend NotInheritable Class BrepSelector2
    Friend Shared Function [Select](surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        ' The brep is built with the surface as its single face, so a plane surface gives a
        ' one-face open brep.
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function FromSurface(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function ToBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function Invoke(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function GetFirst(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function CreateBrep(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
    Friend Shared Function tju(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromSurface(surface)
    End Function
End Class
''' <summary>
''' Every method reads ShowSurfacesWhenUpdating and nothing else. GetStoredState returns it as a
''' Boolean, while the others return it typed as Object, so their callers must convert the value
''' before testing it as a flag.
''' </summary>
Friend NotInheritable Class BrepSelector
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function GetStoredState(o As DocumentSettings) As Boolean
        Return o.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function Pick(s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function abcm(s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function GetValue(o As DocumentSettings) As Object
        Return o.ShowSurfacesWhenUpdating
    End Function
End Class
