''' <summary>
''' Writes the Guid into BLID, alongside the BL Brep FootBrepWriterA stores.
''' </summary>
Friend NotInheritable Class FootObjectIdWriterA
    Friend Shared Sub SetId(o As Last, value As Guid)
        o.BLID = value
    End Sub
End Class
