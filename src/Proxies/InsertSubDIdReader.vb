''' <summary>
''' Returns InsertTopSubDID, the id that InsertObjectIdWriter sets.
''' </summary>
Friend NotInheritable Class InsertSubDIdReader
    Friend Shared Function Invoke(o As Insert) As Guid
        Return o.InsertTopSubDID
    End Function
End Class
