''' <summary>
''' Writes BLSubDID on a Last, the Guid that OuterIdReader returns.
''' </summary>
Friend NotInheritable Class OuterIdWriter
    Friend Shared Sub [Set](l As Last, value As Guid)
        l.BLSubDID = value
    End Sub
End Class
