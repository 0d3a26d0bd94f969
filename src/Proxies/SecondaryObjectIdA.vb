''' <summary>
''' Returns the BLSubDID Guid held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryObjectIdA
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLSubDID
    End Function
End Class
