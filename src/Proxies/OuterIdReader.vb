''' <summary>
''' Reads BLSubDID, the Guid that OuterIdWriter sets on a Last.
''' </summary>
Friend NotInheritable Class OuterIdReader
    Friend Shared Function [Get](l As Last) As Guid
        Return l.BLSubDID
    End Function
End Class
