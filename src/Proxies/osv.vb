''' <summary>
''' Returns the Last's CSHGID Guid as a copied value.
''' </summary>
Friend NotInheritable Class osv
    Friend Shared Function ayhj(o As Last) As Guid
        Return o.CSHGID
    End Function
End Class
