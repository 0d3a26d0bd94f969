''' <summary>
''' Writes the Guid into BLIAID, alongside the BLIA Brep FootBrepWriterB stores.
''' </summary>
Friend NotInheritable Class FootObjectIdWriterB
    Friend Shared Sub SetId(o As Last, value As Guid)
        o.BLIAID = value
    End Sub
End Class
