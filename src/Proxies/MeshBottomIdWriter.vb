''' <summary>
''' Stores the given Guid as the Bottom's BodyMainID, overwriting any earlier value.
''' </summary>
Friend NotInheritable Class MeshBottomIdWriter
    Friend Shared Sub Apply(o As Bottom, id As Guid)
        o.BodyMainID = id
    End Sub
End Class
