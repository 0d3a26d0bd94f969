Friend NotInheritable Class InsertBaseCheck
    Friend Shared Function HasBase(o As Insert) As Boolean
        Return o.HasBase
    End Function
End Class
