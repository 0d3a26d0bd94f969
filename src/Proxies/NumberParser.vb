''' <summary>
''' Wraps Double.TryParse under the current culture; on failure it returns False and sets value to
''' 0.
''' </summary>
Friend NotInheritable Class NumberParser
    Friend Shared Function TryParse(ByVal text As String, ByRef value As Double) As Boolean
        Return Double.TryParse(text, value)
    End Function
End Class
