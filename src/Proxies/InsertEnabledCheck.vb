Friend NotInheritable Class InsertEnabledCheck
    Friend Shared Function Check(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
