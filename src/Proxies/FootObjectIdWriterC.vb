''' <summary>
''' Writes the Guid into BLTrimmedByOrthoticID, alongside FootBrepWriterC's Brep.
''' </summary>
Friend NotInheritable Class FootObjectIdWriterC
    Friend Shared Sub SetId(o As Last, value As Guid)
        o.BLTrimmedByOrthoticID = value
    End Sub
End Class
