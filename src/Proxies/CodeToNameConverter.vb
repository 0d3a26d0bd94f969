''' <summary>
''' Reads the whole file at path into one string through File.ReadAllText.
''' </summary>
Friend NotInheritable Class CodeToNameConverter
    Friend Shared Function Convert(path As String) As String
        Return System.IO.File.ReadAllText(path)
    End Function
End Class
