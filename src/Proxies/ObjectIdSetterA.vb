''' <summary>
''' Stores the given Guid in the Last's BLID and does nothing else.
''' </summary>
Friend NotInheritable Class ObjectIdSetterA
    Friend Shared Sub Apply(ByVal l As Last, ByVal id As Guid)
        l.BLID = id
    End Sub
End Class
