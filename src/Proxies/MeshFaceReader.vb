''' <summary>
''' vms returns the mesh's Faces list, the input type MeshCountProvider and MeshFaceFetcher take.
''' </summary>
Friend NotInheritable Class MeshFaceReader
    Friend Shared Function vms(mesh As Rhino.Geometry.Mesh) As Rhino.Geometry.Collections.MeshFaceList
        Return mesh.Faces
    End Function
End Class
