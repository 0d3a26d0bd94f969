''' <summary>
''' Assigns a Guid to the last's BLID, which UpperShapeIdReader reads back.
''' </summary>
Friend NotInheritable Class UpperShapeIdWriter
    Friend Shared Sub [Set](l As Last, value As Guid)
        l.BLID = value
    End Sub
End Class
