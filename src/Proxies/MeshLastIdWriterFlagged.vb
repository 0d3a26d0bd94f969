''' <summary>
''' Stores the given id in the Last's BLTrimmedByOrthoticID field, which is the same field
''' ModelObjectSetterC writes.
''' </summary>
Friend NotInheritable Class MeshLastIdWriterFlagged
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLTrimmedByOrthoticID = id
    End Sub
End Class
