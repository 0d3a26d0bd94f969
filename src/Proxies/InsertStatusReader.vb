''' <summary>
''' Returns an Insert's IsSeed flag, which InsertStatusWriter sets.
''' </summary>
Friend NotInheritable Class InsertStatusReader
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.IsSeed
    End Function
End Class
