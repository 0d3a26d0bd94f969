''' <summary>
''' Returns the Guid BLIAID of the given Last, which LowerShapeIdWriter sets.
''' </summary>
Friend NotInheritable Class LowerShapeIdReader
    Friend Shared Function [Get](l As Last) As Guid
        Return l.BLIAID
    End Function
End Class
