''' <summary>
''' Apply sets TrimLastByInsertSurface, the property that every LastFlagSetter method also writes.
''' </summary>
Friend NotInheritable Class LastFlag7Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.TrimLastByInsertSurface = value
    End Sub
End Class
