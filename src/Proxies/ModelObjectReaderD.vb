''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticID, the id paired with BLIATrimmedByOrthotic.
''' </summary>
Friend NotInheritable Class ModelObjectReaderD
    Friend Shared Function GetObjectId(o As Last) As Guid
        Return o.BLIATrimmedByOrthoticID
    End Function
End Class
