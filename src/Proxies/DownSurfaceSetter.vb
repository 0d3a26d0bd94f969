''' <summary>
''' Stores the given Brep as SoleBottom on a Bottom, replacing the previous value.
''' </summary>
Friend NotInheritable Class DownSurfaceSetter
    Friend Shared Sub SetDownSurface(o As Bottom, value As Rhino.Geometry.Brep)
        o.SoleBottom = value
    End Sub
End Class
