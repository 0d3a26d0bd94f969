''' <summary>
''' Evaluates the normal on the mesh that the mesh point itself refers to, so no separate mesh is
''' passed.
''' </summary>
Friend NotInheritable Class MeshPointNormal
    Friend Shared Function GetNormal(meshPoint As Rhino.Geometry.MeshPoint) As Rhino.Geometry.Vector3d
        Return meshPoint.Mesh.NormalAt(meshPoint)
    End Function
End Class
