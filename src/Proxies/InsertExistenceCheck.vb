''' <summary>
''' Exists and Invoke both return the insert's IncludeInsert flag, matching InsertCheck and
''' InsertFlagReader.
''' </summary>
Friend NotInheritable Class InsertExistenceCheck
    Friend Shared Function Exists(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
    Friend Shared Function Invoke(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
