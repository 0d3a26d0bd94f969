''' <summary>
''' Stores a Guid into BLTrimmedByOrthoticSubDID; PrimaryAltSubDIdReader reads it back.
''' </summary>
Friend NotInheritable Class PrimaryAltIdWriter
    Friend Shared Sub Invoke(o As Last, value As Guid)
        o.BLTrimmedByOrthoticSubDID = value
    End Sub
End Class
