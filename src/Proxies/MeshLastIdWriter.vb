''' <summary>
''' Stores the given Guid in the Last's BLID, replacing any earlier value.
''' </summary>
Friend NotInheritable Class MeshLastIdWriter
    Friend Shared Sub Apply(o As Last, id As Guid)
        o.BLID = id
    End Sub
End Class
