''' <summary>
''' Returns the first index of value in text, e.g. "heel" and "el" give 1, or -1 when absent.
''' </summary>
Friend NotInheritable Class StringSearch
    Friend Shared Function FindIndex(ByVal text As String, ByVal value As String) As Integer
        Return text.IndexOf(value)
    End Function
End Class
