''' <summary>
''' Stores the Guid as the Insert's InsertTopID, replacing any previous value.
''' </summary>
Friend NotInheritable Class MeshInsertIdWriter
    Friend Shared Sub Apply(o As Insert, id As Guid)
        o.InsertTopID = id
    End Sub
End Class
