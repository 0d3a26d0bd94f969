''' <summary>
''' SetNeedsCheck writes value into the insert's HasBeenSculpted flag.
''' </summary>
Friend NotInheritable Class ConflictResolver
    Friend Shared Sub SetNeedsCheck(o As Insert, value As Boolean)
        o.HasBeenSculpted = value
    End Sub
End Class
