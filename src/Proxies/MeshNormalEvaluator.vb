''' <summary>
''' Evaluates the surface normal of the given mesh at the location described by the mesh point.
''' </summary>
Friend NotInheritable Class MeshNormalEvaluator
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh, meshPoint As Rhino.Geometry.MeshPoint) As Rhino.Geometry.Vector3d
        Return mesh.NormalAt(meshPoint)
    End Function
End Class
