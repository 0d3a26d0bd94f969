''' <summary>
''' Returns the outline polylines of the mesh as seen when it is projected onto the given plane.
''' </summary>
Friend NotInheritable Class MeshOutlineBuilder
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Polyline()
        Return mesh.GetOutlines(plane)
    End Function
End Class
