''' <summary>
''' SetOption and SetValue both assign TrimLastByInsertSurface, so callers can use either name for
''' the same write.
''' </summary>
Friend NotInheritable Class LastOptionWriter
    Friend Shared Sub SetOption(l As Last, value As Boolean)
        l.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub SetValue(l As Last, value As Boolean)
        l.TrimLastByInsertSurface = value
    End Sub
End Class
