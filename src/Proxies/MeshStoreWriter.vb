''' <summary>
''' Set and SetMesh are identical: each assigns the given mesh to the Foot's FootMesh field, which
''' MeshSource reads back.
''' </summary>
Friend NotInheritable Class MeshStoreWriter
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Mesh)
        o.FootMesh = value
    End Sub
    Friend Shared Sub SetMesh(o As Foot, value As Rhino.Geometry.Mesh)
        o.FootMesh = value
    End Sub
End Class
