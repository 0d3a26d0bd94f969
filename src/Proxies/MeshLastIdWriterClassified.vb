''' <summary>
''' Stores the given id in the Last's BLIAID field, which is the same field ModelObjectSetterB
''' writes.
''' </summary>
Friend NotInheritable Class MeshLastIdWriterClassified
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLIAID = id
    End Sub
End Class
