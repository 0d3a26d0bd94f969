''' <summary>
''' Returns the Insert's RingSurface, as stored by RingSurfaceSetter.
''' </summary>
Friend NotInheritable Class RingSurfaceSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Surface
        Return o.RingSurface
    End Function
End Class
