''' <summary>
''' Joins folder and name with Path.Combine, e.g. "out" and "a.txt" give "out\a.txt".
''' </summary>
Friend NotInheritable Class StringFormatter
    Friend Shared Function Format(folder As String, name As String) As String
        Return System.IO.Path.Combine(folder, name)
    End Function
End Class
