Friend NotInheritable Class InsertFlagReader
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
End Class
