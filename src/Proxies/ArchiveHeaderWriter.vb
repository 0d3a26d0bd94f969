''' <summary>
''' Writes a major and minor chunk version pair to a 3dm binary archive through
''' Write3dmChunkVersion.
''' </summary>
Friend NotInheritable Class ArchiveHeaderWriter
    Friend Shared Sub Write(archive As Rhino.FileIO.BinaryArchiveWriter, major As Integer, minor As Integer)
        archive.Write3dmChunkVersion(major, minor)
    End Sub
End Class
