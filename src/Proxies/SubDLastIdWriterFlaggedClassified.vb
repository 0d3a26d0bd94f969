''' <summary>
''' Stores the given object id as the Last's BLIATrimmedByOrthoticSubDID.
''' </summary>
Friend NotInheritable Class SubDLastIdWriterFlaggedClassified
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLIATrimmedByOrthoticSubDID = id
    End Sub
End Class
