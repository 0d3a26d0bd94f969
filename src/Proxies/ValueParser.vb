''' <summary>
''' Parse uses Val, which reads leading digits and never throws, so "12ab" gives 12. TryParse
''' returns False when the text does not parse.
''' </summary>
Friend NotInheritable Class ValueParser
    Friend Shared Function Parse(text As String) As Double
        Return Conversion.Val(text)
    End Function
    Friend Shared Function TryParse(text As String, ByRef value As Double) As Boolean
        Return Double.TryParse(text, value)
    End Function
End Class
