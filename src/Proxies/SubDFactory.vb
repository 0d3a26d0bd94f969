''' <summary>
''' Builds a SubD from the mesh using the creation options, returning Nothing on failure.
''' </summary>
Friend NotInheritable Class SubDFactory
    Friend Shared Function CreateFromMesh(mesh As Rhino.Geometry.Mesh, options As Rhino.Geometry.SubDCreationOptions) As Rhino.Geometry.SubD
        Return Rhino.Geometry.SubD.CreateFromMesh(mesh, options)
    End Function
End Class
