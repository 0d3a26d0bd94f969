''' <summary>
''' Builds a Brep from the mesh; trimmedTriangles chooses how the mesh's triangular faces are
''' represented in the result.
''' </summary>
Friend NotInheritable Class MeshToBrepConverter
    Friend Shared Function Convert(mesh As Rhino.Geometry.Mesh, trimmedTriangles As Boolean) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromMesh(mesh, trimmedTriangles)
    End Function
End Class
