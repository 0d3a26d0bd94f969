Friend NotInheritable Class ModeCheck
    Friend Shared Function IsActive(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
