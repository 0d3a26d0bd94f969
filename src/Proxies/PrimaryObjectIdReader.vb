''' <summary>
''' Returns BLID, the same Guid that PrimaryObjectIdA.Read returns.
''' </summary>
Friend NotInheritable Class PrimaryObjectIdReader
    Friend Shared Function Read(o As Last) As Guid
        Return o.BLID
    End Function
End Class
