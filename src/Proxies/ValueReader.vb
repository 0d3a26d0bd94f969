''' <summary>
''' Passes objectName to BrepOperations.ComputeStatusCode and returns the integer it gives.
''' </summary>
Friend NotInheritable Class ValueReader
    Friend Shared Function Read(objectName As String) As Integer
        Return BrepOperations.ComputeStatusCode(objectName)
    End Function
End Class

