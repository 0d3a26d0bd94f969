Friend NotInheritable Class IntParser
    Friend Shared Function Parse(text As String) As Integer
        Return Integer.Parse(text)
    End Function
End Class
