''' <summary>
''' Returns the outline polylines of the mesh projected onto the plane; it makes the same call as
''' MeshOutlineBuilder.
''' </summary>
Friend NotInheritable Class MeshOutlineFactory
    Friend Shared Function GetOutlines(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Polyline()
        Return mesh.GetOutlines(plane)
    End Function
End Class
