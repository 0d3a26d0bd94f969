''' <summary>
''' Stores a Guid into the Last's BLIASubDID, which InnerIdReader.Get returns.
''' </summary>
Friend NotInheritable Class InnerIdWriter
    Friend Shared Sub [Set](l As Last, value As Guid)
        l.BLIASubDID = value
    End Sub
End Class
