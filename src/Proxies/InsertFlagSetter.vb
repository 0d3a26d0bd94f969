Friend NotInheritable Class InsertFlagSetter
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.IncludeInsert = value
    End Sub
End Class
