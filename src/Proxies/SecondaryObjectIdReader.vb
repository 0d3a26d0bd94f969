''' <summary>
''' Returns the BLTrimmedByOrthoticID Guid held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryObjectIdReader
    Friend Shared Function Read(o As Last) As Guid
        Return o.BLTrimmedByOrthoticID
    End Function
End Class
