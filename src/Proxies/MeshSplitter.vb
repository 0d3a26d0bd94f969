''' <summary>
''' Cuts the mesh with the plane and returns the resulting mesh pieces as an array.
''' </summary>
Friend NotInheritable Class MeshSplitter
    Friend Shared Function Split(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Mesh()
        Return mesh.Split(plane)
    End Function
End Class
