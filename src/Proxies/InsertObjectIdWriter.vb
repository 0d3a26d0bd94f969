''' <summary>
''' Stores a Guid in an Insert's InsertTopSubDID, replacing any earlier id; InsertObjectIdReader and
''' InsertSubDIdReader read it back.
''' </summary>
Friend NotInheritable Class InsertObjectIdWriter
    Friend Shared Sub Write(o As Insert, value As Guid)
        o.InsertTopSubDID = value
    End Sub
End Class
