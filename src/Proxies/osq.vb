''' <summary>
''' Returns the Last's CAID Guid as a copied value.
''' </summary>
Friend NotInheritable Class osq
    Friend Shared Function aygz(o As Last) As Guid
        Return o.CAID
    End Function
End Class
