''' <summary>
''' Joins four strings end to end with no separator, treating Nothing as empty.
''' </summary>
Friend NotInheritable Class TextFormatter4
    Friend Shared Function Concat(a As String, b As String, c As String, d As String) As String
        Return String.Concat(a, b, c, d)
    End Function
End Class
