''' <summary>
''' Stores the given object id as the Last's BLTrimmedByOrthoticSubDID.
''' </summary>
Friend NotInheritable Class SubDLastIdWriterFlagged
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLTrimmedByOrthoticSubDID = id
    End Sub
End Class
