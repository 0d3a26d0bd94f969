''' <summary>
''' Stores the given id in the Last's BLIATrimmedByOrthoticID field, which is the same field
''' ModelObjectSetterD writes.
''' </summary>
Friend NotInheritable Class MeshLastIdWriterFlaggedClassified
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLIATrimmedByOrthoticID = id
    End Sub
End Class
