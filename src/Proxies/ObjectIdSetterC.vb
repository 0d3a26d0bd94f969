''' <summary>
''' Stores the given Guid in the Last's BLTrimmedByOrthoticID and does nothing else.
''' </summary>
Friend NotInheritable Class ObjectIdSetterC
    Friend Shared Sub Apply(ByVal l As Last, ByVal id As Guid)
        l.BLTrimmedByOrthoticID = id
    End Sub
End Class
