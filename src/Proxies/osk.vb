''' <summary>
''' Returns the Last's CAlExtensionID Guid as a copied value.
''' </summary>
Friend NotInheritable Class osk
    Friend Shared Function aygn(o As Last) As Guid
        Return o.CAlExtensionID
    End Function
End Class
