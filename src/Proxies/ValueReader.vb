Friend NotInheritable Class ValueReader
    Friend Shared Function Read(path As String) As String
        Return System.IO.File.ReadAllText(path)
    End Function
End Class

