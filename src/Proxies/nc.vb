''' <summary>
''' Returns the Last's BLIASubDID Guid as a copied value.
''' </summary>
Friend NotInheritable Class nc
    Friend Shared Function txd(o As Last) As Guid
        Return o.BLIASubDID
    End Function
End Class
