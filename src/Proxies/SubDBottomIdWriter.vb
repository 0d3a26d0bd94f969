''' <summary>
''' Stores the given object id as the Bottom's BodyMainSubDID.
''' </summary>
Friend NotInheritable Class SubDBottomIdWriter
    Friend Shared Sub Apply(o As Bottom, id As Guid)
        o.BodyMainSubDID = id
    End Sub
End Class
