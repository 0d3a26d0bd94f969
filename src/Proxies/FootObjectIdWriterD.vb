''' <summary>
''' Writes the Guid into BLIATrimmedByOrthoticID, alongside FootBrepWriterD's Brep.
''' </summary>
Friend NotInheritable Class FootObjectIdWriterD
    Friend Shared Sub SetId(o As Last, value As Guid)
        o.BLIATrimmedByOrthoticID = value
    End Sub
End Class
