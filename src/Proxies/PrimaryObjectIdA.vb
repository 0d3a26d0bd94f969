''' <summary>
''' Returns the BLID Guid, the same value PrimaryObjectIdReader.Read returns.
''' </summary>
Friend NotInheritable Class PrimaryObjectIdA
    Friend Shared Function Read(ByVal l As Last) As Guid
        Return l.BLID
    End Function
End Class
