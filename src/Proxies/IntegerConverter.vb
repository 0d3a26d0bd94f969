''' <summary>
''' Converts text with CInt, which rounds halves to even ("2.5" gives 2) and throws on non-numeric
''' text.
''' </summary>
Friend NotInheritable Class IntegerConverter
    Friend Shared Function ToInteger(ByVal text As String) As Integer
        Return CInt(text)
    End Function
End Class
