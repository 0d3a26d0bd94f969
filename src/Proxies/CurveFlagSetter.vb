''' <summary>
''' Sets the IncludeBottom flag of a bottom. All four methods do the same single assignment, so a
''' caller can use any of them.
''' </summary>
Friend NotInheritable Class CurveFlagSetter
    Friend Shared Sub wgi(o As Bottom, value As Boolean)
        o.IncludeBottom = value
    End Sub
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.IncludeBottom = value
    End Sub
    Friend Shared Sub SetFlag(ByVal b As Bottom, ByVal value As Boolean)
        b.IncludeBottom = value
    End Sub
    Friend Shared Sub Write(o As Bottom, value As Boolean)
        o.IncludeBottom = value
    End Sub
End Class
