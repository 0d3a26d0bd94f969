''' <summary>
''' Returns the BLIATrimmedByOrthoticID Guid of the given Last object.
''' </summary>
Friend NotInheritable Class PrimaryObjectIdD
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLIATrimmedByOrthoticID
    End Function
End Class
