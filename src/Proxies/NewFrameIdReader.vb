''' <summary>
''' Returns the Last's BLIAID, the same field ModelObjectReaderB reads.
''' </summary>
Friend NotInheritable Class NewFrameIdReader
    Friend Shared Function GetNewFrameSolidId(o As Last) As Guid
        Return o.BLIAID
    End Function
End Class
