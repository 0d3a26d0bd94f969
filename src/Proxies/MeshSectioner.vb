''' <summary>
''' Intersects the mesh with the plane and returns the resulting section polylines, the same call
''' MeshSlicer.Slice makes.
''' </summary>
Friend NotInheritable Class MeshSectioner
    Friend Shared Function CreateSections(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Polyline()
        Return Rhino.Geometry.Intersect.Intersection.MeshPlane(mesh, plane)
    End Function
End Class
