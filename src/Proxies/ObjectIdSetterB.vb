''' <summary>
''' Stores the given Guid in the Last's BLIAID and does nothing else.
''' </summary>
Friend NotInheritable Class ObjectIdSetterB
    Friend Shared Sub Apply(ByVal l As Last, ByVal id As Guid)
        l.BLIAID = id
    End Sub
End Class
