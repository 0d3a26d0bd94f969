''' <summary>
''' Returns a Last's BLIATrimmedByOrthoticSubDID, as SecondaryAltSubDIdReader.Invoke also does.
''' </summary>
Friend NotInheritable Class SecondaryObjectIdD
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLIATrimmedByOrthoticSubDID
    End Function
End Class
