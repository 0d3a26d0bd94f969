''' <summary>
''' Slice returns the polylines where the plane cuts through the mesh. Split instead returns the
''' separate mesh pieces on either side of that plane, matching MeshSplitter.
''' </summary>
Friend NotInheritable Class MeshSlicer
    Friend Shared Function Slice(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Polyline()
        Return Rhino.Geometry.Intersect.Intersection.MeshPlane(mesh, plane)
    End Function
    Friend Shared Function Split(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Mesh()
        Return mesh.Split(plane)
    End Function
End Class
