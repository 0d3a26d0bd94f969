Friend NotInheritable Class ValueParser
    Friend Shared Function Parse(text As String) As Double
        Return Conversion.Val(text)
    End Function
End Class
