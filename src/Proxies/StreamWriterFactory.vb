''' <summary>
''' Wraps the stream in a new StreamWriter that uses UTF-8 encoding.
''' </summary>
Friend NotInheritable Class StreamWriterFactory
    Friend Shared Function Create(stream As System.IO.Stream) As System.IO.StreamWriter
        Return New System.IO.StreamWriter(stream)
    End Function
End Class
