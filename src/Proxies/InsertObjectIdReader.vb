''' <summary>
''' Returns the Guid stored in an Insert's InsertTopSubDID, the value InsertObjectIdWriter sets.
''' </summary>
Friend NotInheritable Class InsertObjectIdReader
    Friend Shared Function Read(o As Insert) As Guid
        Return o.InsertTopSubDID
    End Function
End Class
