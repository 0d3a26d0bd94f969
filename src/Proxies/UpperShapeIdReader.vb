''' <summary>
''' Returns the last's BLID Guid, which UpperShapeIdWriter assigns.
''' </summary>
Friend NotInheritable Class UpperShapeIdReader
    Friend Shared Function [Get](l As Last) As Guid
        Return l.BLID
    End Function
End Class
