''' <summary>
''' Wraps a single Char as a String of length one.
''' </summary>
Friend NotInheritable Class oty
    Friend Shared Function ayjp(letter As Char) As String
        Return letter.ToString()
    End Function
End Class
