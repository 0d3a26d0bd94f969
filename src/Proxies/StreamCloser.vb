''' <summary>
''' Closes the given StreamWriter, which flushes its buffer before closing.
''' </summary>
Friend NotInheritable Class StreamCloser
    Friend Shared Sub Close(writer As System.IO.StreamWriter)
        writer.Close()
    End Sub
End Class
