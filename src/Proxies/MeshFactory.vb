''' <summary>
''' Four methods, CreateFromBrep, wem, Create and FromBrep, make the same single-argument
''' Mesh.CreateFromBrep call and return its array. That array may hold several meshes, so callers
''' must handle more than one piece.
''' </summary>
Friend NotInheritable Class MeshFactory
    Friend Shared Function CreateFromBrep(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Mesh()
        Return Rhino.Geometry.Mesh.CreateFromBrep(brep)
    End Function
    Friend Shared Function wem(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Mesh()
        Return Rhino.Geometry.Mesh.CreateFromBrep(brep)
    End Function
    Friend Shared Function Create(ByVal brep As Rhino.Geometry.Brep) As Rhino.Geometry.Mesh()
        Return Rhino.Geometry.Mesh.CreateFromBrep(brep)
    End Function
    Friend Shared Function FromBrep(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Mesh()
        Return Rhino.Geometry.Mesh.CreateFromBrep(brep)
    End Function
End Class
