''' <summary>
''' Returns the BLIASubDID Guid of the given Last, the value InnerIdWriter sets.
''' </summary>
Friend NotInheritable Class InnerIdReader
    Friend Shared Function [Get](l As Last) As Guid
        Return l.BLIASubDID
    End Function
End Class
