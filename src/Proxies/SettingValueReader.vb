''' <summary>
''' Passes an object name to BrepOperations.ComputeStatusCode and returns its integer.
''' </summary>
Friend NotInheritable Class SettingValueReader
    Friend Shared Function ReadValue(objectName As String) As Integer
        Return BrepOperations.ComputeStatusCode(objectName)
    End Function
End Class
