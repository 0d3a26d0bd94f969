''' <summary>
''' Sets IsSeed on an Insert; InsertStatusReader reads it back.
''' </summary>
Friend NotInheritable Class InsertStatusWriter
    Friend Shared Sub SetValue(o As Insert, value As Boolean)
        o.IsSeed = value
    End Sub
End Class
