''' <summary>
''' Stores a Guid into BLSubDID; PrimarySubDIdReader reads that property.
''' </summary>
Friend NotInheritable Class PrimaryIdWriter
    Friend Shared Sub Invoke(o As Last, value As Guid)
        o.BLSubDID = value
    End Sub
End Class
