''' <summary>
''' Returns a Last's BLIASubDID Guid, as SecondarySubDIdReader.Invoke also does.
''' </summary>
Friend NotInheritable Class SecondaryObjectIdB
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLIASubDID
    End Function
End Class
