Friend NotInheritable Class LastFlagSetter
    Friend Shared Sub SetValid(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub SetLayoutReady(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
End Class
