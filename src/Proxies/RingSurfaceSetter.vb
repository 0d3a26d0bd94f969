''' <summary>
''' Replaces the Insert's RingSurface, which RingSurfaceSource reads back.
''' </summary>
Friend NotInheritable Class RingSurfaceSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.Surface)
        o.RingSurface = value
    End Sub
End Class
