''' <summary>
''' Answers for an object name by returning BrepOperations.ValidateLicensedObject's result for it.
''' </summary>
Friend NotInheritable Class PathChecks
    Friend Shared Function Exists(objectName As String) As Boolean
        Return BrepOperations.ValidateLicensedObject(objectName)
    End Function
End Class

