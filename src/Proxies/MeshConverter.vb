Friend NotInheritable Class MeshConverter
    ''' <summary>
    ''' Meshes the surface with MeshingParameters(density), with the Integer density widening to
    ''' Double for that constructor.
    ''' </summary>
    Friend Shared Function ToMesh(surface As Rhino.Geometry.Surface, density As Integer) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.CreateFromSurface(surface, New Rhino.Geometry.MeshingParameters(density))
    End Function
End Class
