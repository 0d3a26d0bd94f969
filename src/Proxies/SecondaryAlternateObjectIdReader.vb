''' <summary>
''' Returns the BLIATrimmedByOrthoticID Guid held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryAlternateObjectIdReader
    Friend Shared Function Read(o As Last) As Guid
        Return o.BLIATrimmedByOrthoticID
    End Function
End Class
