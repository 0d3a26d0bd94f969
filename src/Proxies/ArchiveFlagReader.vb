''' <summary>
''' Reports whether the binary archive writer has recorded a write error, through its
''' WriteErrorOccured property.
''' </summary>
Friend NotInheritable Class ArchiveFlagReader
    Friend Shared Function GetValue(archive As Rhino.FileIO.BinaryArchiveWriter) As Boolean
        Return archive.WriteErrorOccured
    End Function
End Class
