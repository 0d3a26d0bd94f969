''' <summary>
''' HasChanges returns the insert's IncludeInsert flag, the same value that InsertCheck reports.
''' </summary>
Friend NotInheritable Class InsertChecker
    Friend Shared Function HasChanges(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
