''' <summary>
''' Returns the BLIAID Guid stored on a Last, unchanged.
''' </summary>
Friend NotInheritable Class ElementIdReaderB
    Friend Shared Function wis(o As Last) As Guid
        Return o.BLIAID
    End Function
End Class
