Friend NotInheritable Class InsertBaseCheck
    ' The insert's base: the block that MakeOrthotic merges as the base (InsertBaseReader).
    Friend Shared Function HasBase(o As Insert) As Boolean
        Return o.InsertBlock IsNot Nothing
    End Function
End Class
