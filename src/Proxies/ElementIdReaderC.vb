''' <summary>
''' Returns the BLTrimmedByOrthoticID Guid stored on a Last, unchanged.
''' </summary>
Friend NotInheritable Class ElementIdReaderC
    Friend Shared Function wiu(o As Last) As Guid
        Return o.BLTrimmedByOrthoticID
    End Function
End Class
