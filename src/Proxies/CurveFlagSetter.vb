Friend NotInheritable Class CurveFlagSetter
    Friend Shared Sub wgi(o As Bottom, value As Boolean)
        o.IncludeBottom = value
    End Sub
End Class
