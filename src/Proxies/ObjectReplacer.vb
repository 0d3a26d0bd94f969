''' <summary>
''' Stores the given Guid in the Insert's InsertBodyID, which pairs with InsertBody.
''' </summary>
Friend NotInheritable Class ObjectReplacer
    Friend Shared Sub SetObjectId(o As Insert, id As Guid)
        o.InsertBodyID = id
    End Sub
End Class
