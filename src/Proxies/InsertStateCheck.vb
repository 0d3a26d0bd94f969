''' <summary>
''' Returns IncludeInsert, the same flag that InsertValidator and InsertOptionReaderA return.
''' </summary>
Friend NotInheritable Class InsertStateCheck
    Friend Shared Function IsActive(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
