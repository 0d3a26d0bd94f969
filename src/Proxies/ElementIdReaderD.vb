''' <summary>
''' Returns the BLIATrimmedByOrthoticID Guid stored on a Last, unchanged.
''' </summary>
Friend NotInheritable Class ElementIdReaderD
    Friend Shared Function wiw(o As Last) As Guid
        Return o.BLIATrimmedByOrthoticID
    End Function
End Class
