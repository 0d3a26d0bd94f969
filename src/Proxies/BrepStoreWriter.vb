''' <summary>
''' Assigns the brep to a Last object's BLV member, replacing what was stored.
''' </summary>
Friend NotInheritable Class BrepStoreWriter
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLV = value
    End Sub
End Class
