Friend NotInheritable Class osv
    Friend Shared Function ayhj(o As Last) As Guid
        Return o.CBGlID
    End Function
End Class
