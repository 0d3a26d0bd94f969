''' <summary>
''' Sets the settings' MorphLast flag to the given Boolean, replacing its value.
''' </summary>
Friend NotInheritable Class lf
    Friend Shared Sub ttl(s As DocumentSettings, value As Boolean)
        s.MorphLast = value
    End Sub
End Class
