''' <summary>
''' Compacts the mesh in place and returns the call's success flag.
''' </summary>
Friend NotInheritable Class MeshCleaner
    Friend Shared Function Clean(mesh As Rhino.Geometry.Mesh) As Boolean
        Return mesh.Compact()
    End Function
End Class
