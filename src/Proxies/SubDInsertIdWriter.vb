''' <summary>
''' Stores the given object id as the Insert's InsertTopSubDID.
''' </summary>
Friend NotInheritable Class SubDInsertIdWriter
    Friend Shared Sub Apply(o As Insert, id As Guid)
        o.InsertTopSubDID = id
    End Sub
End Class
