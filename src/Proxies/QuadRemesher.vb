Friend NotInheritable Class QuadRemesher
    Friend Shared Function Remesh(brep As Rhino.Geometry.Brep, parameters As Rhino.Geometry.QuadRemeshParameters) As Rhino.Geometry.Mesh
        Return Rhino.Geometry.Mesh.QuadRemeshBrep(brep, parameters)
    End Function
End Class
