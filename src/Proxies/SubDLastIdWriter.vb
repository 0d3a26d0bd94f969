''' <summary>
''' Stores the given object id as the Last's BLSubDID.
''' </summary>
Friend NotInheritable Class SubDLastIdWriter
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLSubDID = id
    End Sub
End Class
