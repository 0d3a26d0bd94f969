''' <summary>
''' Builds, without throwing, an ArgumentOutOfRangeException; its constructor takes paramName before
''' the message.
''' </summary>
Friend NotInheritable Class ovz
    Friend Shared Function aynp(message As String, paramName As String) As Exception
        Return New ArgumentOutOfRangeException(paramName, message)
    End Function
End Class
