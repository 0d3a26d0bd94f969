''' <summary>
''' Stores the id in BLTrimmedByOrthoticSubDID, the member SubDLastIdWriterFlagged also writes.
''' </summary>
Friend NotInheritable Class SubDObjectIdSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal id As Guid)
        l.BLTrimmedByOrthoticSubDID = id
    End Sub
End Class
