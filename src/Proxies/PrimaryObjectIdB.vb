''' <summary>
''' Returns the BLIAID Guid of the given Last object.
''' </summary>
Friend NotInheritable Class PrimaryObjectIdB
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLIAID
    End Function
End Class
