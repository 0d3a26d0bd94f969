''' <summary>
''' Builds a render mesh from the SubD at the given display density.
''' </summary>
Friend NotInheritable Class SubDMesher
    Friend Shared Function Invoke(subD As Rhino.Geometry.SubD, density As Integer) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.CreateFromSubD(subD, density)
    End Function
End Class
