Friend NotInheritable Class InsertOutlineCheck
    Friend Shared Function HasOutline(o As Insert) As Boolean
        Return o.HasOutline
    End Function
End Class
