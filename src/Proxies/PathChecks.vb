Friend NotInheritable Class PathChecks
    Friend Shared Function Exists(path As String) As Boolean
        Return System.IO.File.Exists(path)
    End Function
End Class

