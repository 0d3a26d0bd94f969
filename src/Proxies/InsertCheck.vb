Friend NotInheritable Class InsertCheck
    Friend Shared Function IsValid(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
