''' <summary>
''' Stores the given id in the Last's CCLID field, next to CCL.
''' </summary>
Friend NotInheritable Class ModelIdSlot
    Friend Shared Sub Store(l As Last, id As Guid)
        l.CCLID = id
    End Sub
End Class
