''' <summary>
''' Returns the Last's BLTrimmedByOrthoticID, the id paired with BLTrimmedByOrthotic.
''' </summary>
Friend NotInheritable Class ModelObjectReaderC
    Friend Shared Function GetObjectId(o As Last) As Guid
        Return o.BLTrimmedByOrthoticID
    End Function
End Class
