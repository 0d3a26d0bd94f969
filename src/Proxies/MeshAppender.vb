''' <summary>
''' Appends meshes into the first argument in place.
''' </summary>
Friend NotInheritable Class MeshAppender
    Friend Shared Sub Append(mesh As Rhino.Geometry.Mesh, other As Rhino.Geometry.Mesh)
        mesh.Append(other)
    End Sub
    ''' <summary>
    ''' wie accepts any enumerable sequence of meshes.
    ''' </summary>
    Friend Shared Sub wie(mesh As Rhino.Geometry.Mesh, meshes As IEnumerable(Of Rhino.Geometry.Mesh))
        mesh.Append(meshes)
    End Sub
    ''' <summary>
    ''' Append is overloaded: an array argument selects this version, and a single Mesh selects the
    ''' first.
    ''' </summary>
    Friend Shared Sub Append(mesh As Rhino.Geometry.Mesh, others As Rhino.Geometry.Mesh())
        mesh.Append(others)
    End Sub
End Class
