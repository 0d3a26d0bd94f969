Friend NotInheritable Class StreamLineWriter
    Friend Shared Sub WriteLine(ByVal writer As System.IO.StreamWriter, ByVal line As String)
        writer.WriteLine(line)
    End Sub
End Class
