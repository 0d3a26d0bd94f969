''' <summary>
''' Returns the BLID Guid stored on a Last, unchanged.
''' </summary>
Friend NotInheritable Class ElementIdReaderA
    Friend Shared Function uyz(o As Last) As Guid
        Return o.BLID
    End Function
End Class
