''' <summary>
''' IsValid and IsActive both return the insert's IncludeInsert flag, so they always agree.
''' </summary>
Friend NotInheritable Class InsertCheck
    Friend Shared Function IsValid(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
    Friend Shared Function IsActive(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
End Class
