''' <summary>
''' Stores the given Guid in the Last's BLIATrimmedByOrthoticID and does nothing else.
''' </summary>
Friend NotInheritable Class ObjectIdSetterD
    Friend Shared Sub Apply(ByVal l As Last, ByVal id As Guid)
        l.BLIATrimmedByOrthoticID = id
    End Sub
End Class
