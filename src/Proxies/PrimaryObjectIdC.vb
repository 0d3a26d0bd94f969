''' <summary>
''' Returns the BLTrimmedByOrthoticID Guid of the given Last object.
''' </summary>
Friend NotInheritable Class PrimaryObjectIdC
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLTrimmedByOrthoticID
    End Function
End Class
