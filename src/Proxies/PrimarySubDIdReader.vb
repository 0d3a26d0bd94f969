''' <summary>
''' Returns the BLSubDID Guid that PrimaryIdWriter assigns.
''' </summary>
Friend NotInheritable Class PrimarySubDIdReader
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.BLSubDID
    End Function
End Class
