''' <summary>
''' Sets TrimLastByInsertSurface to the given flag, the same write LastOptionWriter offers.
''' </summary>
Friend NotInheritable Class LastOptionSetter
    Friend Shared Sub Write(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
End Class
