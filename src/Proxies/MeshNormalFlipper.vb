''' <summary>
''' Flips the mesh in place: its vertex normals, face normals and face orientation, each under its
''' own Boolean flag.
''' </summary>
Friend NotInheritable Class MeshNormalFlipper
    Friend Shared Sub Flip(mesh As Rhino.Geometry.Mesh, vertexNormals As Boolean, faceNormals As Boolean, faceOrientation As Boolean)
        mesh.Flip(vertexNormals, faceNormals, faceOrientation)
    End Sub
End Class
