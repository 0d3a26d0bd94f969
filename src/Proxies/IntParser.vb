''' <summary>
''' Turns an object name into an integer by delegating to BrepOperations.ComputeStatusCode.
''' </summary>
Friend NotInheritable Class IntParser
    Friend Shared Function Parse(objectName As String) As Integer
        Return BrepOperations.ComputeStatusCode(objectName)
    End Function
End Class
