''' <summary>
''' Writes the text followed by a line terminator to the writer.
''' </summary>
Friend NotInheritable Class StreamLineWriter
    Friend Shared Sub WriteLine(writer As System.IO.StreamWriter, text As String)
        writer.WriteLine(text)
    End Sub
End Class
