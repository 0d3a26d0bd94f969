''' <summary>
''' Three members that each return the surface normal that Surface.NormalAt gives at (u, v). Here u
''' and v are parameters in the surface's domain, not world coordinates.
''' </summary>
Friend NotInheritable Class VectorOps
    Friend Shared Function NormalAt(surface As Rhino.Geometry.Surface, u As Double, v As Double) As Rhino.Geometry.Vector3d
        Return surface.NormalAt(u, v)
    End Function
    Friend Shared Function Normal(surface As Rhino.Geometry.Surface, u As Double, v As Double) As Rhino.Geometry.Vector3d
        Return surface.NormalAt(u, v)
    End Function
    Friend Shared Function uuh(surface As Rhino.Geometry.Surface, u As Double, v As Double) As Rhino.Geometry.Vector3d
        Return surface.NormalAt(u, v)
    End Function
End Class
