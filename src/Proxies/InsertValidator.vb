''' <summary>
''' Returns IncludeInsert, the same flag that InsertStateCheck and InsertOptionReaderA return.
''' </summary>
Friend NotInheritable Class InsertValidator
    Friend Shared Function IsValid(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
