''' <summary>
''' Returns a Last's BLIASubDID Guid; SecondaryIdWriter sets the same property.
''' </summary>
Friend NotInheritable Class SecondarySubDIdReader
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.BLIASubDID
    End Function
End Class
