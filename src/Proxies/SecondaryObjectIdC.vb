''' <summary>
''' Returns the BLTrimmedByOrthoticSubDID Guid held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryObjectIdC
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLTrimmedByOrthoticSubDID
    End Function
End Class
