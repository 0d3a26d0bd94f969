''' <summary>
''' Returns the Last's CAmExtensionID Guid as a copied value.
''' </summary>
Friend NotInheritable Class osj
    Friend Shared Function aygl(o As Last) As Guid
        Return o.CAmExtensionID
    End Function
End Class
