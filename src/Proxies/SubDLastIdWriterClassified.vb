''' <summary>
''' Stores the given object id as the Last's BLIASubDID.
''' </summary>
Friend NotInheritable Class SubDLastIdWriterClassified
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLIASubDID = id
    End Sub
End Class
