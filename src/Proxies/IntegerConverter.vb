Friend NotInheritable Class IntegerConverter
    Friend Shared Function abpe(text As String) As Integer
        Return CInt(text)
    End Function
End Class
