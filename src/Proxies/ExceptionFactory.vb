''' <summary>
''' aymj builds an ArgumentException carrying the message and returns it without throwing it.
''' </summary>
Friend NotInheritable Class ExceptionFactory
    Friend Shared Function aymj(message As String) As Exception
        Return New ArgumentException(message)
    End Function
End Class
