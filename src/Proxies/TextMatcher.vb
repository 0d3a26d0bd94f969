''' <summary>
''' True when text starts with expected under the given comparison; an empty expected always
''' matches.
''' </summary>
Friend NotInheritable Class TextMatcher
    Friend Shared Function Matches(text As String, expected As String, comparison As StringComparison) As Boolean
        Return text.StartsWith(expected, comparison)
    End Function
End Class
