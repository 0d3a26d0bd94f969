''' <summary>
''' Stores a Guid into the BLIATrimmedByOrthoticSubDID property of a Last.
''' </summary>
Friend NotInheritable Class SecondaryAltIdWriter
    Friend Shared Sub Invoke(o As Last, value As Guid)
        o.BLIATrimmedByOrthoticSubDID = value
    End Sub
End Class
