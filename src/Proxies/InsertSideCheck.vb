Friend NotInheritable Class InsertSideCheck
    Friend Shared Function HasSide(o As Insert) As Boolean
        Return o.HasSide
    End Function
End Class
