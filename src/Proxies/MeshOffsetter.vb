''' <summary>
''' Invoke and Offset are identical: both return a mesh offset from the input along its normals by
''' the given distance.
''' </summary>
Friend NotInheritable Class MeshOffsetter
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh, distance As Double) As Rhino.Geometry.Mesh
        Return mesh.Offset(distance)
    End Function
    Friend Shared Function Offset(mesh As Rhino.Geometry.Mesh, distance As Double) As Rhino.Geometry.Mesh
        Return mesh.Offset(distance)
    End Function
End Class
