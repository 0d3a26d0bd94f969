''' <summary>
''' Returns a Last's BLIATrimmedByOrthoticSubDID Guid; SecondaryAltIdWriter sets that property.
''' </summary>
Friend NotInheritable Class SecondaryAltSubDIdReader
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.BLIATrimmedByOrthoticSubDID
    End Function
End Class
