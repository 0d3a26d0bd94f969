''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubDID Guid as a copied value.
''' </summary>
Friend NotInheritable Class ne
    Friend Shared Function txh(o As Last) As Guid
        Return o.BLIATrimmedByOrthoticSubDID
    End Function
End Class
