''' <summary>
''' Returns length characters starting at startIndex, so Substring("abcdef", 2, 3) gives "cde"; a
''' range outside the string throws ArgumentOutOfRangeException.
''' </summary>
Friend NotInheritable Class ParameterFactory
    Friend Shared Function Substring(s As String, startIndex As Integer, length As Integer) As String
        Return s.Substring(startIndex, length)
    End Function
End Class
